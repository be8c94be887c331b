' Stand-in for DevExpress XtraTab (tab control and pages) and XtraTabbedMdi (MDI children listed
' as tabs), on the WinForms TabControl. Own code, written from the callers in src/.
Namespace DevExpress.XtraTab

    Public Enum TabHeaderLocation
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Partial Public Class XtraTabPage
        Inherits System.Windows.Forms.TabPage
        ''' <summary>
        ''' Setting Image draws nothing in this stub, while a DevExpress tab page shows the image in
        ''' its header.
        ''' </summary>
        Public Property Image As Image
    End Class

    Partial Public Class XtraTabControl
        Inherits System.Windows.Forms.TabControl
        Implements System.ComponentModel.ISupportInitialize

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return CType(Alignment, TabHeaderLocation)
            End Get
            Set(value As TabHeaderLocation)
                Alignment = CType(value, TabAlignment)
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The look of tab page headers (the header image is shown when UseImage is set).</summary>
    Partial Public Class PageAppearance
        Public ReadOnly Property Header As New DevExpress.Utils.AppearanceObject
    End Class

End Namespace

Namespace DevExpress.XtraTabbedMdi

    ''' <summary>Lists the MDI children of its MdiParent as tabs above the MDI area; a tab click
    ''' activates its child, and a closed child loses its tab.</summary>
    Partial Public Class XtraTabbedMdiManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private mParent As Form, mSync As Boolean
        ''' <summary>
        ''' This strip only lists the MDI children. In DevExpress each child is shown inside a tab
        ''' page without its own window frame; here the children stay ordinary MDI windows below the
        ''' strip.
        ''' </summary>
        Private ReadOnly strip As New TabControl With {.Dock = DockStyle.Top, .Height = 24, .Visible = False}
        Public ReadOnly Property AppearancePage As New DevExpress.XtraTab.PageAppearance

        Public Sub New()
            AddHandler strip.SelectedIndexChanged, Sub(s, e)
                                                       If Not mSync AndAlso strip.SelectedTab IsNot Nothing Then CType(strip.SelectedTab.Tag, Form).Activate()
                                                   End Sub
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public Property MdiParent As Form
            Get
                Return mParent
            End Get
            Set(value As Form)
                If mParent IsNot Nothing Then RemoveHandler mParent.MdiChildActivate, AddressOf ChildActivated
                mParent = value
                If value IsNot Nothing Then AddHandler value.MdiChildActivate, AddressOf ChildActivated
            End Set
        End Property

        Private Sub ChildActivated(sender As Object, e As EventArgs)
            Dim f = mParent.ActiveMdiChild
            If f Is Nothing Then Return
            If strip.Parent Is Nothing Then
                ' Docked between the other bars and the MDI area.
                mParent.Controls.Add(strip)
                mParent.Controls.SetChildIndex(strip, 0)
                For Each c In mParent.Controls.OfType(Of MdiClient)().ToList()
                    mParent.Controls.SetChildIndex(c, 0)
                Next
            End If
            Dim tp = strip.TabPages.Cast(Of TabPage)().FirstOrDefault(Function(t) t.Tag Is f)
            If tp Is Nothing Then
                tp = New TabPage(f.Text) With {.Tag = f}
                If AppearancePage.Header.Options.UseImage AndAlso AppearancePage.Header.Image IsNot Nothing Then
                    If strip.ImageList Is Nothing Then
                        strip.ImageList = New ImageList
                        strip.ImageList.Images.Add(AppearancePage.Header.Image)
                    End If
                    tp.ImageIndex = 0
                End If
                strip.TabPages.Add(tp)
                Dim page = tp
                AddHandler f.TextChanged, Sub(s, a) page.Text = f.Text
                AddHandler f.FormClosed, Sub(s, a)
                                             strip.TabPages.Remove(page)
                                             page.Dispose()
                                             strip.Visible = strip.TabPages.Count > 0
                                         End Sub
            End If
            mSync = True
            strip.SelectedTab = tp
            mSync = False
            strip.Visible = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

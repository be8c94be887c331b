' Stand-in for DevExpress XtraEditors plain controls (buttons, labels, groups, panels, list boxes,
' XtraForm), each built on its WinForms counterpart. Own code, written from the callers in src/.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Partial Public Class SimpleButton
        Inherits Button
        Implements ISupportInitialize
        Private mLoc As ImageLocation

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
            UseVisualStyleBackColor = True
        End Sub

        Public Property ImageLocation As ImageLocation
            Get
                Return mLoc
            End Get
            Set(value As ImageLocation)
                mLoc = value
                ' Only the vertical part of the location counts here. TopLeft and TopRight act as
                ' TopCenter, and BottomLeft and BottomRight act as BottomCenter. MiddleCenter and
                ' Default lay the image over the text. DevExpress places the image at the named
                ' corner or side.
                Select Case value
                    Case ImageLocation.TopCenter, ImageLocation.TopLeft, ImageLocation.TopRight : TextImageRelation = TextImageRelation.ImageAboveText
                    Case ImageLocation.MiddleLeft : TextImageRelation = TextImageRelation.ImageBeforeText
                    Case ImageLocation.MiddleRight : TextImageRelation = TextImageRelation.TextBeforeImage
                    Case ImageLocation.BottomCenter, ImageLocation.BottomLeft, ImageLocation.BottomRight : TextImageRelation = TextImageRelation.TextAboveImage
                    Case Else : TextImageRelation = TextImageRelation.Overlay
                End Select
            End Set
        End Property

        Public Property AllowFocus As Boolean
            Get
                Return GetStyle(ControlStyles.Selectable)
            End Get
            Set(value As Boolean)
                SetStyle(ControlStyles.Selectable, value)
                TabStop = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A button that stays pressed (Checked); buttons of one GroupIndex act as radio buttons.</summary>
    Partial Public Class CheckButton
        Inherits SimpleButton
        Public Event CheckedChanged As EventHandler
        Private mChecked As Boolean
        Public Property GroupIndex As Integer = -1

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                If mChecked = value Then Return
                mChecked = value
                If value AndAlso GroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                    For Each c In Parent.Controls
                        Dim o = TryCast(c, CheckButton)
                        If o IsNot Nothing AndAlso o IsNot Me AndAlso o.GroupIndex = GroupIndex Then o.Checked = False
                    Next
                End If
                FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
                If Appearance.BackColor.IsEmpty Then BackColor = If(value, SystemColors.ControlDark, SystemColors.Control) : UseVisualStyleBackColor = Not value
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If GroupIndex < 0 Then Checked = Not Checked Else Checked = True
            MyBase.OnClick(e)
        End Sub
    End Class

    Partial Public Class LabelControl
        Inherits Label
        Private mMode As LabelAutoSizeMode

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, AddressOf ApplyAppearance
        End Sub

        Private Sub ApplyAppearance(sender As Object, e As EventArgs)
            Appearance.ApplyTo(Me)
            Select Case Appearance.TextOptions.HAlignment
                Case HorzAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                Case Else : TextAlign = ContentAlignment.MiddleLeft
            End Select
        End Sub

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mMode
            End Get
            Set(value As LabelAutoSizeMode)
                mMode = value
                ' LabelAutoSizeMode.Vertical turns AutoSize off here, so the label keeps its size.
                ' DevExpress instead wraps the text at the label's width and grows its height.
                AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal
            End Set
        End Property
    End Class

    Partial Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' This is never applied in this stub; in DevExpress it styles the group's caption.
        ''' </summary>
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private mBorder As BorderStyles

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value
                ' Every style but NoBorder gives the same single-line border here, while
                ' DevExpress draws Simple, Flat, Style3D and the other styles differently.
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A list box; SelectedValue is the ValueMember of the bound row, or the chosen item's value.</summary>
    Partial Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            IntegralHeight = False
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Shadows Property SelectedValue As Object
            Get
                If DataSource IsNot Nothing Then Return MyBase.SelectedValue
                Dim it = SelectedItem
                If TypeOf it Is ImageListBoxItem Then Return DirectCast(it, ImageListBoxItem).Value
                Return it
            End Get
            Set(value As Object)
                If DataSource IsNot Nothing Then MyBase.SelectedValue = value : Return
                For i = 0 To Items.Count - 1
                    Dim v = Items(i)
                    If TypeOf v Is ImageListBoxItem Then v = DirectCast(v, ImageListBoxItem).Value
                    If Repository.RepositoryItem.SameValue(v, value) Then SelectedIndex = i : Return
                Next
                SelectedIndex = -1
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A list box whose items may carry an image of ImageList.</summary>
    Partial Public Class ImageListBoxControl
        Inherits ListBoxControl
        Private mImages As ImageList
        Public Property ImageIndexMember As String = ""

        Public Property ImageList As Object
            Get
                Return mImages
            End Get
            Set(value As Object)
                ' Anything but a WinForms ImageList, such as a DevExpress ImageCollection, is
                ' dropped here, and the list then draws without images. DevExpress accepts either
                ' kind.
                mImages = TryCast(value, ImageList)
                DrawMode = If(mImages Is Nothing, DrawMode.Normal, DrawMode.OwnerDrawFixed)
                If mImages IsNot Nothing Then ItemHeight = Math.Max(Font.Height, mImages.ImageSize.Height) + 2
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim item = Items(e.Index), x = e.Bounds.X + 2, img = -1
            If TypeOf item Is ImageListBoxItem Then img = DirectCast(item, ImageListBoxItem).ImageIndex
            If img < 0 AndAlso ImageIndexMember <> "" Then
                Dim v = Repository.RepositoryItemLookUpEdit.FieldOf(item, ImageIndexMember)
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then img = CInt(v)
            End If
            If mImages IsNot Nothing AndAlso img >= 0 AndAlso img < mImages.Images.Count Then
                e.Graphics.DrawImage(mImages.Images(img), x, e.Bounds.Y + 1)
                x += mImages.ImageSize.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, GetItemText(item), e.Font, New Point(x, e.Bounds.Y + 1), e.ForeColor)
            e.DrawFocusRectangle()
        End Sub
    End Class

    ''' <summary>A form with a LookAndFeel (its skin name).</summary>
    Partial Public Class XtraForm
        Inherits Form
        ''' <summary>
        ''' A skin set here changes nothing on screen in this stub, while DevExpress paints the form
        ''' with it.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub
    End Class

End Namespace

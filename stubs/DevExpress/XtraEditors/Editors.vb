' Stand-in for DevExpress XtraEditors value editors: each one hosts a plain WinForms control
' that shows and edits EditValue. Own code, written from the callers in src/.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Partial Public Class BaseEdit
        Implements ISupportInitialize

        Private mProps As RepositoryItem
        ''' <summary>The WinForms control that shows the value.</summary>
        Protected Inner As Control
        ''' <summary>True while the value is being shown or taken from the inner control.</summary>
        Protected Updating As Boolean
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            mProps = CreateProperties()
            AddHandler mProps.PropertiesChanged, AddressOf PropsChanged
            Inner = CreateInner()
            If Inner IsNot Nothing Then
                Inner.Dock = DockStyle.Fill
                Controls.Add(Inner)
                AddHandler Inner.KeyDown, AddressOf InnerKeyDown
                AddHandler Inner.KeyUp, Sub(s, e) OnKeyUp(e)
                AddHandler Inner.KeyPress, Sub(s, e) OnKeyPress(e)
                AddHandler Inner.Click, Sub(s, e) OnClick(e)
                AddHandler Inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
                AddHandler Inner.MouseDown, Sub(s, e) OnMouseDown(e)
            End If
            Size = New Size(100, 20)
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Protected Overridable Function CreateInner() As Control
            Return Nothing
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return mProps
            End Get
        End Property

        Protected ReadOnly Property BaseProperties As RepositoryItem
            Get
                Return mProps
            End Get
        End Property

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
            Get
                Return mProps.Appearance
            End Get
        End Property

        ''' <summary>Edits with the given settings (a repository item of a grid column or bar item).</summary>
        Public Sub UseProperties(item As RepositoryItem)
            RemoveHandler mProps.PropertiesChanged, AddressOf PropsChanged
            mProps = item
            AddHandler mProps.PropertiesChanged, AddressOf PropsChanged
            ApplyProperties()
        End Sub

        Private Sub PropsChanged(sender As Object, e As EventArgs)
            If Not IsDisposed Then ApplyProperties()
        End Sub

        ''' <summary>Puts the settings onto the inner control, then shows the value again.</summary>
        Protected Overridable Sub ApplyProperties()
            If Inner IsNot Nothing Then mProps.Appearance.ApplyTo(Inner)
            ShowValue()
        End Sub

        ''' <summary>Shows EditValue in the inner control.</summary>
        Protected Overridable Sub ShowValue()
        End Sub

        ''' <summary>Sets EditValue from the inner control (a user's edit).</summary>
        Protected Sub TakeValue(value As Object)
            If Updating Then Return
            Updating = True
            Try
                EditValue = value
            Finally
                Updating = False
            End Try
        End Sub

        Public Overrides Property Text As String
            Get
                If mProps Is Nothing Then Return ""
                Return GetShownText()
            End Get
            Set(value As String)
                If mProps IsNot Nothing Then SetShownText(value)
            End Set
        End Property

        ''' <summary>The text that shows a value in the editor (blank for no value).</summary>
        Protected Function DisplayOf(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return mProps.GetDisplayText(value)
        End Function

        Protected Overridable Function GetShownText() As String
            Return DisplayOf(EditValue)
        End Function

        Protected Overridable Sub SetShownText(value As String)
            EditValue = value
        End Sub

        Private Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If Not e.Handled AndAlso e.KeyCode = Keys.Enter AndAlso EnterMoveNextControl AndAlso Parent IsNot Nothing Then
                Dim host As Control = If(FindForm(), Parent)
                host.SelectNextControl(Inner, True, True, True, True)
                e.Handled = True : e.SuppressKeyPress = True
            End If
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyProperties()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If Inner IsNot Nothing AndAlso Inner.CanFocus Then Inner.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyProperties()
        End Sub
    End Class

    Partial Public Class TextEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemTextEdit)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim tb As New TextBox
            AddHandler tb.TextChanged, AddressOf BoxTextChanged
            AddHandler tb.KeyPress, AddressOf BoxKeyPress
            Return tb
        End Function

        Protected ReadOnly Property Box As TextBox
            Get
                Return TryCast(Inner, TextBox)
            End Get
        End Property

        Private ReadOnly Property NumericMask As Boolean
            Get
                ' Only a numeric mask has any effect in this stub, and it only filters keys. Other
                ' mask kinds are not enforced. Even under a numeric mask the format is not
                ' checked, so text such as "1-2" can be typed and is kept as text. DevExpress
                ' enforces each mask.
                Return Properties.Mask.MaskType = Mask.MaskType.Numeric
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If Box IsNot Nothing Then
                Box.ReadOnly = Properties.ReadOnly
                Box.PasswordChar = Properties.PasswordChar
                ' A MaxLength of 0 caps the text at 32767 characters here, while in DevExpress 0
                ' means no limit.
                Box.MaxLength = If(Properties.MaxLength > 0, Properties.MaxLength, 32767)
                Box.BorderStyle = If(Properties.BorderStyle = BorderStyles.NoBorder, BorderStyle.None, BorderStyle.Fixed3D)
                Box.TextAlign = Properties.Appearance.TextOptions.ToHorizontal(If(NumericMask, HorizontalAlignment.Right, HorizontalAlignment.Left))
                Box.TabStop = Properties.AllowFocused
            End If
            MyBase.ApplyProperties()
        End Sub

        Protected Overrides Sub ShowValue()
            If Box Is Nothing Then Return
            Dim was = Updating
            Updating = True
            Try
                Box.Text = DisplayOf(EditValue)
            Finally
                Updating = was
            End Try
        End Sub

        Private Sub BoxTextChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            TakeValue(ParseText(Box.Text))
        End Sub

        ''' <summary>The EditValue for a typed text: a number under a numeric mask, else the text.</summary>
        Protected Overridable Function ParseText(t As String) As Object
            If NumericMask Then
                If t.Trim() = "" Then Return Nothing
                Dim d As Decimal
                If Decimal.TryParse(t.Replace("%", ""), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
            End If
            Return t
        End Function

        Private Sub BoxKeyPress(sender As Object, e As KeyPressEventArgs)
            If Not NumericMask OrElse Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Return
            If ".,-".Contains(e.KeyChar) Then Return
            e.Handled = True
        End Sub

        Protected Overrides Function GetShownText() As String
            If Box IsNot Nothing Then Return Box.Text
            Return MyBase.GetShownText()
        End Function

        Protected Overrides Sub SetShownText(value As String)
            If Box IsNot Nothing Then
                Dim was = Updating
                Updating = True
                Try
                    Box.Text = If(value, "")
                    EditValue = ParseText(Box.Text)
                Finally
                    Updating = was
                End Try
            Else
                MyBase.SetShownText(value)
            End If
        End Sub

        Public Sub SelectAll()
            If Box IsNot Nothing Then Box.SelectAll()
        End Sub

        Public Property SelectionStart As Integer
            Get
                Return If(Box Is Nothing, 0, Box.SelectionStart)
            End Get
            Set(value As Integer)
                If Box IsNot Nothing Then Box.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return If(Box Is Nothing, 0, Box.SelectionLength)
            End Get
            Set(value As Integer)
                If Box IsNot Nothing Then Box.SelectionLength = value
            End Set
        End Property
    End Class

    Partial Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Size = New Size(100, 96)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim tb = DirectCast(MyBase.CreateInner(), TextBox)
            tb.Multiline = True : tb.AcceptsReturn = True : tb.ScrollBars = ScrollBars.Vertical
            Return tb
        End Function
    End Class

    ''' <summary>A text editor with buttons at its right that raise ButtonClick.</summary>
    Partial Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Private mShown As String = ""
        Private ReadOnly mStrip As New List(Of Button)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>Whether the inner control draws its own drop-down arrow (combo kinds are then not shown).</summary>
        Protected Overridable ReadOnly Property HasOwnDropDown As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If Box IsNot Nothing Then
                Box.Visible = Properties.TextEditStyle <> TextEditStyles.HideTextEditor
            End If
            MyBase.ApplyProperties()
            If Box IsNot Nothing AndAlso Properties.TextEditStyle = TextEditStyles.DisableTextEditor Then Box.ReadOnly = True
            Dim shown = ShownButtons()
            Dim sig = String.Join("|", shown.Select(Function(b) b.ShownText() & b.Enabled.ToString()))
            If sig = mShown Then Return
            mShown = sig
            For Each c In mStrip : Controls.Remove(c) : c.Dispose() : Next
            mStrip.Clear()
            For Each b In shown
                Dim eb = b
                Dim w = If(b.Width > 0, b.Width, If(b.Caption <> "", 20 + b.Caption.Length * 6, 24))
                Dim btn As New Button With {.Width = w, .Dock = DockStyle.Right, .Enabled = b.Enabled, .Image = b.Image, .TabStop = False}
                If b.Image Is Nothing Then
                    Dim t = b.ShownText()
                    AddHandler btn.Paint, Sub(s, e) TextRenderer.DrawText(e.Graphics, t, btn.Font, btn.ClientRectangle, btn.ForeColor,
                                                                           TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
                AddHandler btn.Click, Sub(s, e) PerformButtonClick(eb)
                mStrip.Add(btn)
                Controls.Add(btn)
            Next
            If Inner IsNot Nothing Then Inner.BringToFront()
        End Sub

        ''' <summary>The buttons to show (combo kinds only where the inner control has no arrow of its own).</summary>
        Protected Overridable Function ShownButtons() As List(Of EditorButton)
            Dim shown = New List(Of EditorButton)
            For Each b In Properties.Buttons
                If b.Visible AndAlso Not (HasOwnDropDown AndAlso (b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown)) Then shown.Add(b)
            Next
            Return shown
        End Function

        ''' <summary>Presses a button: raises ButtonPressed and ButtonClick.</summary>
        Public Sub PerformButtonClick(button As EditorButton)
            If Properties.ReadOnly Then Return
            Dim e As New ButtonPressedEventArgs(button)
            ' This is raised together with ButtonClick, after the click; DevExpress raises
            ' ButtonPressed when the mouse button goes down.
            RaiseEvent ButtonPressed(Me, e)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButton(Me, e)
            OnButtonClick(e)
        End Sub

        Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
        End Sub
    End Class

    ''' <summary>A text editor whose drop-down button opens a larger box for long text.</summary>
    Partial Public Class MemoExEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoExEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemMemoExEdit)
            End Get
        End Property

        Protected Overrides Function ShownButtons() As List(Of EditorButton)
            Dim l = MyBase.ShownButtons()
            If l.Count = 0 Then l.Add(New EditorButton(ButtonPredefines.Combo))
            Return l
        End Function

        Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
            ' A modal tool window stands in for the DevExpress drop-down popup, and only its OK
            ' button keeps the typed text.
            Using f As New Form With {.Text = "", .FormBorderStyle = FormBorderStyle.SizableToolWindow, .StartPosition = FormStartPosition.Manual,
                                      .Size = Properties.PopupFormSize, .Location = PointToScreen(New Point(0, Height)), .ShowInTaskbar = False}
                Dim tb As New TextBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .Text = Text}
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                f.Controls.Add(tb) : f.Controls.Add(ok)
                If f.ShowDialog(FindForm()) = DialogResult.OK Then Text = tb.Text
            End Using
        End Sub
    End Class

    ''' <summary>Shows its value as a link; a click raises OpenLink.</summary>
    Partial Public Class HyperLinkEdit
        Inherits ButtonEdit
        Public Event OpenLink As OpenLinkEventHandler

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemHyperLinkEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemHyperLinkEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemHyperLinkEdit)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            ' A LinkLabel cannot be typed in, so here the value can only be set in code. A
            ' DevExpress HyperLinkEdit also lets the user edit its text.
            Dim l As New LinkLabel With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft}
            AddHandler l.LinkClicked, Sub(s, e) PerformOpenLink()
            Return l
        End Function

        Protected Overrides Sub ShowValue()
            Inner.Text = DisplayOf(EditValue)
        End Sub

        Protected Overrides Function GetShownText() As String
            Return Inner.Text
        End Function

        Protected Overrides Sub SetShownText(value As String)
            EditValue = value
        End Sub

        ''' <summary>Raises OpenLink with the value, as a click on the link does.</summary>
        Public Sub PerformOpenLink()
            Dim e As New OpenLinkEventArgs(EditValue)
            ' Only events are raised here; DevExpress then opens the link itself unless a handler
            ' sets Handled.
            RaiseEvent OpenLink(Me, e)
            Properties.RaiseOpenLink(Me, e)
        End Sub
    End Class

    ''' <summary>A drop-down list of Properties.Items; the value is the chosen item or the typed text.</summary>
    Partial Public Class ComboBoxEdit
        Inherits ButtonEdit
        Public Event SelectedIndexChanged As EventHandler
        Private mDirty As Boolean = True, mFilling As Boolean, mLastIndex As Integer = -1

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(BaseProperties, RepositoryItemComboBox)
            End Get
        End Property

        ''' <summary>The settings as button-editor settings (a lookup editor's too).</summary>
        Private ReadOnly Property BtnProps As RepositoryItemButtonEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasOwnDropDown As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .IntegralHeight = False}
            AddHandler cb.DropDown, Sub(s, e) FillList(True)
            AddHandler cb.Enter, Sub(s, e) FillList(False)
            AddHandler cb.TextChanged, AddressOf ListTextChanged
            AddHandler cb.SelectedIndexChanged, AddressOf ListTextChanged
            Return cb
        End Function

        Protected ReadOnly Property List As ComboBox
            Get
                Return DirectCast(Inner, ComboBox)
            End Get
        End Property

        ''' <summary>Whether only list items can be chosen (no typing).</summary>
        Protected Overridable ReadOnly Property ListOnly As Boolean
            Get
                Return BtnProps.TextEditStyle <> TextEditStyles.Standard
            End Get
        End Property

        ''' <summary>The EditValue that an item of the list stands for.</summary>
        Protected Overridable Function ItemValue(item As Object) As Object
            Return item
        End Function

        Protected Overridable Function ItemCount() As Integer
            Return DirectCast(BtnProps, RepositoryItemComboBox).Items.Count
        End Function

        Protected Overridable Function ItemAt(i As Integer) As Object
            Return DirectCast(BtnProps, RepositoryItemComboBox).Items(i)
        End Function

        Protected Overrides Sub ApplyProperties()
            mDirty = True
            List.DropDownStyle = If(ListOnly, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            List.Enabled = Not BtnProps.ReadOnly
            List.MaxDropDownItems = Math.Max(1, If(TryCast(BtnProps, RepositoryItemComboBox)?.DropDownRows, 7))
            MyBase.ApplyProperties()
        End Sub

        Private Sub FillList(force As Boolean)
            If Not mDirty AndAlso Not force Then Return
            mDirty = False
            Dim was = Updating
            Updating = True
            mFilling = True
            Try
                List.BeginUpdate()
                List.Items.Clear()
                For i = 0 To ItemCount() - 1
                    List.Items.Add(ItemAt(i))
                Next
                List.EndUpdate()
                ShowIndexAndText()
            Finally
                Updating = was
                mFilling = False
            End Try
        End Sub

        ''' <summary>Whether the list's source changed since it was last read (a bound list may change).</summary>
        Protected Overridable Function ListChanged() As Boolean
            Return False
        End Function

        ''' <summary>The index of the item whose value is EditValue, or -1.</summary>
        Public Property SelectedIndex As Integer
            Get
                For i = 0 To ItemCount() - 1
                    If RepositoryItem.SameValue(ItemValue(ItemAt(i)), EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < ItemCount(), ItemValue(ItemAt(value)), Nothing)
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, ItemAt(i), Nothing)
            End Get
            Set(value As Object)
                EditValue = ItemValue(value)
            End Set
        End Property

        Protected Overrides Sub ShowValue()
            ShowIndexAndText()
        End Sub

        Private Sub ShowIndexAndText()
            If Not mFilling AndAlso ListOnly AndAlso (mDirty Or ListChanged()) Then FillList(True) : Return
            Dim was = Updating
            Updating = True
            Try
                Dim i = SelectedIndex
                If mDirty Then
                    List.Text = DisplayOf(EditValue)
                Else
                    If i < List.Items.Count Then List.SelectedIndex = i
                    If i < 0 AndAlso List.DropDownStyle = ComboBoxStyle.DropDown Then List.Text = DisplayOf(EditValue)
                End If
            Finally
                Updating = was
            End Try
            RaiseIndexChanged()
        End Sub

        Private Sub ListTextChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            If List.SelectedIndex >= 0 AndAlso List.SelectedIndex < ItemCount() AndAlso
               (List.DropDownStyle = ComboBoxStyle.DropDownList OrElse List.Text = List.GetItemText(List.SelectedItem)) Then
                TakeValue(ItemValue(ItemAt(List.SelectedIndex)))
            ElseIf List.DropDownStyle = ComboBoxStyle.DropDown Then
                TakeValue(List.Text)
            End If
            RaiseIndexChanged()
        End Sub

        Private Sub RaiseIndexChanged()
            Dim i = SelectedIndex
            If i = mLastIndex Then Return
            mLastIndex = i
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            TryCast(BtnProps, RepositoryItemComboBox)?.RaiseSelectedIndexChanged(Me)
        End Sub

        Protected Overrides Function GetShownText() As String
            If List.DropDownStyle = ComboBoxStyle.DropDown Then Return List.Text
            Return DisplayOf(EditValue)
        End Function

        Protected Overrides Sub SetShownText(value As String)
            For i = 0 To ItemCount() - 1
                If Convert.ToString(ItemAt(i)) = value Then SelectedIndex = i : Return
            Next
            EditValue = If(value, "")
        End Sub
    End Class

    ''' <summary>A combo box of ImageComboBoxItems: shows Description, holds Value.</summary>
    Partial Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemImageComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return DirectCast(BaseProperties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property ListOnly As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function ItemValue(item As Object) As Object
            Dim it = TryCast(item, ImageComboBoxItem)
            Return If(it Is Nothing, item, it.Value)
        End Function
    End Class

    ''' <summary>Lists the rows of Properties.DataSource by DisplayMember; EditValue is the ValueMember.</summary>
    Partial Public Class LookUpEdit
        Inherits ComboBoxEdit
        Private mRows As New List(Of Object)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property ListOnly As Boolean
            Get
                Return True
            End Get
        End Property

        Private mSig As String = ""

        Protected Overrides Function ListChanged() As Boolean
            Dim rows = Properties.GetRows()
            Dim sig = String.Join("|", RuntimeHelpers.GetHashCode(rows), rows.Count, Properties.DisplayMember, Properties.ValueMember)
            If sig = mSig Then Return False
            mSig = sig
            Return True
        End Function

        Protected Overrides Function ItemCount() As Integer
            mRows = Properties.GetRows().Cast(Of Object)().ToList()
            Return mRows.Count
        End Function

        Protected Overrides Function ItemAt(i As Integer) As Object
            If i >= mRows.Count Then ItemCount()
            ' Each row becomes one item that shows only the DisplayMember field; DevExpress drops
            ' down a grid with a column per field.
            Return New LookUpItem(mRows(i), Properties)
        End Function

        Protected Overrides Function ItemValue(item As Object) As Object
            Dim it = TryCast(item, LookUpItem)
            Return If(it Is Nothing, item, it.Value)
        End Function

        Protected Overrides Function GetShownText() As String
            Return DisplayOf(EditValue)
        End Function

        Protected Overrides Sub SetShownText(value As String)
            EditValue = Properties.GetKeyValueByDisplayText(value)
        End Sub

        ''' <summary>A field of the row that EditValue picks.</summary>
        Public Function GetColumnValue(fieldName As String) As Object
            Return RepositoryItemLookUpEdit.FieldOf(Properties.GetDataSourceRowByKeyValue(EditValue), fieldName)
        End Function

        Public ReadOnly Property NullText As String
            Get
                ' The value is only returned here. With no EditValue the editor stays blank, while
                ' DevExpress shows NullText in it.
                Return Properties.NullText
            End Get
        End Property

        Partial Private Class LookUpItem
            Public ReadOnly Value As Object, Shown As String
            Public Sub New(row As Object, p As RepositoryItemLookUpEdit)
                Value = RepositoryItemLookUpEdit.FieldOf(row, p.ValueMember)
                Dim d = RepositoryItemLookUpEdit.FieldOf(row, p.DisplayMember)
                Shown = If(d Is Nothing OrElse IsDBNull(d), "", d.ToString())
            End Sub
            Public Overrides Function ToString() As String
                Return Shown
            End Function
        End Class
    End Class

    ''' <summary>A date picker; EditValue is a Date, or Nothing (shown blank).</summary>
    Partial Public Class DateEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemDateEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasOwnDropDown As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim p As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = " "}
            AddHandler p.ValueChanged, Sub(s, e) If Not Updating Then PickerChanged()
            AddHandler p.CloseUp, Sub(s, e) If EditValue Is Nothing AndAlso Not Properties.ReadOnly Then PickerChanged()
            AddHandler p.KeyDown, Sub(s, e) If e.KeyCode = Keys.Delete AndAlso Not Properties.ReadOnly Then EditValue = Nothing
            Return p
        End Function

        ''' <summary>Takes the picked date (a blank editor then shows it).</summary>
        Private Sub PickerChanged()
            TakeValue(Picker.Value.Date)
            ShowValue()
        End Sub

        Private ReadOnly Property Picker As DateTimePicker
            Get
                Return DirectCast(Inner, DateTimePicker)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            Picker.Enabled = Not Properties.ReadOnly
            MyBase.ApplyProperties()
        End Sub

        Protected Overrides Sub ShowValue()
            Dim was = Updating
            Updating = True
            Try
                If TypeOf EditValue Is Date Then
                    Dim d = CDate(EditValue)
                    ' A date outside the DateTimePicker's range is shown at the nearest limit
                    ' while EditValue keeps the real date; DevExpress can show any date.
                    If d < Picker.MinDate Then d = Picker.MinDate
                    If d > Picker.MaxDate Then d = Picker.MaxDate
                    Picker.Value = d
                    Picker.CustomFormat = Properties.DateFormat()
                Else
                    Picker.CustomFormat = " "
                End If
            Finally
                Updating = was
            End Try
        End Sub

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                If TypeOf value Is String Then
                    Dim d As Date
                    value = If(TryParseDate(CStr(value), d), CObj(d), Nothing)
                ElseIf IsDBNull(value) Then
                    value = Nothing
                End If
                MyBase.EditValue = value
            End Set
        End Property

        Private Function TryParseDate(s As String, ByRef d As Date) As Boolean
            Return Date.TryParseExact(s, Properties.DateFormat(), CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse Date.TryParse(s, d)
        End Function

        Public Property DateTime As Date
            Get
                Return If(TypeOf EditValue Is Date, CDate(EditValue), Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function GetShownText() As String
            Return DisplayOf(EditValue)
        End Function

        Protected Overrides Sub SetShownText(value As String)
            EditValue = If(value, "")
        End Sub
    End Class

    ''' <summary>A number with up and down buttons; EditValue is a Decimal.</summary>
    Partial Public Class SpinEdit
        Inherits ButtonEdit

        Public Sub New()
            MyBase.EditValue = 0D
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemSpinEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasOwnDropDown As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>A spin editor's buttons are the up and down arrows of its box.</summary>
        Protected Overrides Function ShownButtons() As List(Of EditorButton)
            Return New List(Of EditorButton)
        End Function

        Protected Overrides Function CreateInner() As Control
            Dim n As New NumericUpDown With {.Minimum = -1000000000D, .Maximum = 1000000000D}
            AddHandler n.ValueChanged, Sub(s, e) If Not Updating Then TakeValue(n.Value)
            Return n
        End Function

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return DirectCast(Inner, NumericUpDown)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            Spin.ReadOnly = Properties.ReadOnly
            ' The step is always 1 here, whatever the settings say; DevExpress steps by the
            ' editor's Increment setting.
            Spin.Increment = If(Properties.ReadOnly, 0, 1)
            ' Unless MaxValue is above MinValue, the box keeps its limits of minus and plus one
            ' billion; DevExpress has no limits in that case.
            If Properties.MaxValue > Properties.MinValue Then Spin.Minimum = Properties.MinValue : Spin.Maximum = Properties.MaxValue
            MyBase.ApplyProperties()
        End Sub

        Public Property Value As Decimal
            Get
                Dim d As Decimal
                Decimal.TryParse(Convert.ToString(EditValue), d)
                Return d
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowValue()
            Dim was = Updating
            Updating = True
            Try
                Dim d = Math.Min(Spin.Maximum, Math.Max(Spin.Minimum, Value))
                If d <> Decimal.Truncate(d) Then Spin.DecimalPlaces = 2
                Spin.Value = d
            Finally
                Updating = was
            End Try
        End Sub

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                Dim d As Decimal
                ' Nothing, DBNull and text that is not a number all become 0 here, so the editor
                ' never holds a null value; DevExpress can keep a null EditValue.
                If value Is Nothing OrElse IsDBNull(value) OrElse Not Decimal.TryParse(value.ToString(), d) Then d = 0
                MyBase.EditValue = d
            End Set
        End Property

        Protected Overrides Function GetShownText() As String
            Return Value.ToString(CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Sub SetShownText(value As String)
            EditValue = value
        End Sub
    End Class

    ''' <summary>A check box; EditValue is ValueChecked or ValueUnchecked.</summary>
    Partial Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler
        Private mWasChecked As Boolean

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemCheckEdit)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim c As New CheckBox With {.Text = "Check"}
            AddHandler c.CheckedChanged, AddressOf BoxChanged
            Return c
        End Function

        Private ReadOnly Property Box As CheckBox
            Get
                Return DirectCast(Inner, CheckBox)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Dim v = MyBase.EditValue
                Return If(v Is Nothing, Properties.ValueUnchecked, v)
            End Get
            Set(value As Object)
                MyBase.EditValue = value
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return Properties.IsChecked(EditValue)
            End Get
            Set(value As Boolean)
                EditValue = If(value, Properties.ValueChecked, Properties.ValueUnchecked)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                ' Only Checked and Unchecked exist here, and this getter never returns
                ' Indeterminate; DevExpress also has Indeterminate when AllowGrayed is set.
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(value As CheckState)
                Checked = value = CheckState.Checked
            End Set
        End Property

        Protected Overrides Sub ApplyProperties()
            Box.AutoCheck = Not Properties.ReadOnly
            Box.Text = Properties.Caption
            MyBase.ApplyProperties()
        End Sub

        Protected Overrides Sub ShowValue()
            Dim was = Updating
            Updating = True
            Try
                Box.Checked = Checked
            Finally
                Updating = was
            End Try
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            Dim now = Checked
            If now = mWasChecked Then Return
            mWasChecked = now
            If now AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each c In Parent.Controls
                    Dim o = TryCast(c, CheckEdit)
                    If o IsNot Nothing AndAlso o IsNot Me AndAlso o.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then o.Checked = False
                Next
            End If
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            Properties.RaiseCheckedChanged(Me)
        End Sub

        Private Sub BoxChanged(sender As Object, e As EventArgs)
            If Updating Then Return
            If Not Box.Checked AndAlso Properties.RadioGroupIndex >= 0 Then ShowValue() : Return
            Checked = Box.Checked
        End Sub

        Protected Overrides Function GetShownText() As String
            Return Properties.Caption
        End Function

        Protected Overrides Sub SetShownText(value As String)
            Properties.Caption = value
        End Sub
    End Class

    ''' <summary>A group of radio buttons from Properties.Items; EditValue is the chosen item's Value.</summary>
    Partial Public Class RadioGroup
        Inherits BaseEdit
        Public Event SelectedIndexChanged As EventHandler
        Private mCount As Integer = -1

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(BaseProperties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Return New FlowLayoutPanel With {.WrapContents = True}
        End Function

        Protected Overrides Sub ApplyProperties()
            ' The buttons are rebuilt only when the item count changes, so renaming items while
            ' keeping their number leaves the old captions; DevExpress shows item changes at once.
            If mCount <> Properties.Items.Count Then
                mCount = Properties.Items.Count
                Inner.Controls.Clear()
                For i = 0 To mCount - 1
                    Dim idx = i
                    Dim r As New RadioButton With {.Text = Properties.Items(i).ToString(), .AutoSize = True}
                    AddHandler r.CheckedChanged, Sub(s, e) If Not Updating AndAlso r.Checked Then SelectedIndex = idx
                    Inner.Controls.Add(r)
                Next
            End If
            Inner.Enabled = Not Properties.ReadOnly
            MyBase.ApplyProperties()
        End Sub

        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Properties.Items.Count - 1
                    If RepositoryItem.SameValue(DirectCast(Properties.Items(i), RadioGroupItem).Value, EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Properties.Items.Count, DirectCast(Properties.Items(value), RadioGroupItem).Value, Nothing)
            End Set
        End Property

        Protected Overrides Sub ShowValue()
            Dim was = Updating
            Updating = True
            Try
                Dim i = SelectedIndex
                For j = 0 To Inner.Controls.Count - 1
                    DirectCast(Inner.Controls(j), RadioButton).Checked = (j = i)
                Next
            Finally
                Updating = was
            End Try
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Shows a picture; EditValue is an Image or its bytes. A right click loads or clears it.</summary>
    Partial Public Class PictureEdit
        Inherits BaseEdit
        Private mCache As Image, mCacheKey As Object

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPictureEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return DirectCast(BaseProperties, RepositoryItemPictureEdit)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Dim pb As New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom}
            ' Only Load and Clear are offered here; the DevExpress menu also has Cut, Copy, Paste
            ' and Save.
            Dim menu As New ContextMenuStrip
            menu.Items.Add("Load...", Nothing, Sub(s, e) LoadFromFile())
            menu.Items.Add("Clear", Nothing, Sub(s, e) If Not Properties.ReadOnly Then EditValue = Nothing)
            pb.ContextMenuStrip = menu
            Return pb
        End Function

        Private Sub LoadFromFile()
            If Properties.ReadOnly Then Return
            Using d As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files|*.*"}
                If d.ShowDialog() = DialogResult.OK Then Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(d.FileName)))
            End Using
        End Sub

        Public Property Image As Image
            Get
                Dim v = EditValue
                If TypeOf v Is Image Then Return DirectCast(v, Image)
                If v IsNot Nothing AndAlso v Is mCacheKey Then Return mCache
                If TypeOf v Is Byte() AndAlso DirectCast(v, Byte()).Length > 0 Then
                    Try
                        mCache = Image.FromStream(New IO.MemoryStream(DirectCast(v, Byte())))
                        mCacheKey = v
                        Return mCache
                    Catch ex As ArgumentException
                    End Try
                End If
                Return Nothing
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ApplyProperties()
            Dim pb = DirectCast(Inner, PictureBox)
            Select Case Properties.SizeMode
                Case PictureSizeMode.Clip : pb.SizeMode = PictureBoxSizeMode.Normal
                Case PictureSizeMode.Stretch, PictureSizeMode.StretchHorizontal, PictureSizeMode.StretchVertical : pb.SizeMode = PictureBoxSizeMode.StretchImage
                ' Squeeze and every other unlisted mode fall into Zoom here, so small pictures are
                ' enlarged; DevExpress's Squeeze shows a picture that fits at its own size.
                Case Else : pb.SizeMode = PictureBoxSizeMode.Zoom
            End Select
            MyBase.ApplyProperties()
        End Sub

        Protected Overrides Sub ShowValue()
            DirectCast(Inner, PictureBox).Image = Image
        End Sub
    End Class

    ''' <summary>A progress bar: Position between Properties.Minimum and Maximum.</summary>
    Partial Public Class ProgressBarControl
        Inherits BaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemProgressBar
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return DirectCast(BaseProperties, RepositoryItemProgressBar)
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Return New ProgressBar
        End Function

        Public Property Position As Integer
            Get
                Return CInt(If(EditValue, 0))
            End Get
            Set(value As Integer)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowValue()
            Dim pb = DirectCast(Inner, ProgressBar)
            pb.Minimum = Math.Min(Properties.Minimum, Properties.Maximum)
            pb.Maximum = Properties.Maximum
            pb.Value = Math.Min(pb.Maximum, Math.Max(pb.Minimum, Position))
        End Sub
    End Class

End Namespace

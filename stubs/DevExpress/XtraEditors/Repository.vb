' Stand-in for DevExpress XtraEditors (the Repository, Controls and Mask namespaces): editor
' settings, editor buttons and list items. Own code, written from the callers in src/.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        Numeric = 1
        DateTime = 2
        RegEx = 3
    End Enum

    Partial Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        TopLeft = 1
        TopCenter = 2
        TopRight = 3
        MiddleLeft = 4
        MiddleCenter = 5
        MiddleRight = 6
        BottomLeft = 7
        BottomCenter = 8
        BottomRight = 9
    End Enum

    Public Enum LabelAutoSizeMode
        [Default] = 0
        None = 1
        Horizontal = 2
        Vertical = 3
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = -5
        Close = 0
        Right = 1
        Left = 2
        Up = 3
        Down = 4
        OK = 5
        Plus = 6
        Minus = 7
        Undo = 8
        Redo = 9
        Delete = 10
        Ellipsis = 11
        Combo = 12
        SpinUp = 13
        SpinDown = 14
        SpinRight = 15
        SpinLeft = 16
        DropDown = 17
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        UltraFlat = 5
        Style3D = 6
        Office2003 = 7
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum PictureSizeMode
        Clip = 0
        Stretch = 1
        Zoom = 2
        StretchHorizontal = 3
        StretchVertical = 4
        Squeeze = 5
    End Enum

    Public Enum StyleIndeterminate
        Grayed = 0
        Unchecked = 1
        Inactive = 2
    End Enum

    Public Enum BestFitMode
        None = 0
        BestFit = 1
        BestFitResizePopup = 2
    End Enum

    ''' <summary>A button at the right of a button editor.</summary>
    Partial Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Image As Image
        Public Property Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' Only kind, caption, width, enabled, visible, image and tag are kept here; isLeft,
        ''' imageLocation, shortcut, appearance, toolTip, superTip and enableImageTransparency are
        ''' dropped, unlike DevExpress, where the button keeps them as its own settings.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As AppearanceObject,
                       toolTip As String, tag As Object, superTip As Object, enableImageTransparency As Boolean)
            Me.Kind = kind : Me.Caption = caption : Me.Width = width : Me.Enabled = enabled
            Me.Visible = visible : Me.Image = image : Me.Tag = tag
        End Sub

        ''' <summary>The text a button shows: its caption, or a sign for its kind.</summary>
        Public Function ShownText() As String
            If Caption <> "" Then Return Caption
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Down : Return "▼"
                Case ButtonPredefines.Close, ButtonPredefines.Delete : Return "X"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.OK : Return "OK"
                Case Else : Return "..."
            End Select
        End Function
    End Class

    Partial Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Event Changed As EventHandler

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons : Add(b) : Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Partial Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Partial Public Class OpenLinkEventArgs
        Inherits EventArgs
        Public Property EditValue As Object
        Public Property Handled As Boolean
        Public Sub New(editValue As Object)
            Me.EditValue = editValue
        End Sub
    End Class

    Public Delegate Sub OpenLinkEventHandler(sender As Object, e As OpenLinkEventArgs)

    ''' <summary>The list of a combo box editor; raises Changed when it changes.</summary>
    Partial Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)
        Public Event Changed As EventHandler

        Public Sub AddRange(items As Object())
            For Each o In items : Add(o) : Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>An entry of an image combo box: shown Description, stored Value.</summary>
    Partial Public Class ImageComboBoxItem
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description : Me.Value = value : Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Partial Public Class ImageComboBoxItemCollection
        Inherits ComboBoxItemCollection

        Public Overloads Sub AddRange(items As ImageComboBoxItem())
            For Each o In items : Add(o) : Next
        End Sub

        ''' <summary>The entry whose Value is the given value (compared loosely), or Nothing.</summary>
        Public Function GetItem(value As Object) As ImageComboBoxItem
            For Each o In Me
                Dim it = TryCast(o, ImageComboBoxItem)
                If it IsNot Nothing AndAlso Repository.RepositoryItem.SameValue(it.Value, value) Then Return it
            Next
            Return Nothing
        End Function
    End Class

    Partial Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""
        Public Property Enabled As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(value As Object, description As String)
            Me.Value = value : Me.Description = description
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Partial Public Class RadioGroupItemCollection
        Inherits ComboBoxItemCollection

        Public Overloads Sub AddRange(items As RadioGroupItem())
            For Each o In items : Add(o) : Next
        End Sub
    End Class

    ''' <summary>An entry of an image list box: Value shown as text, with an image index.</summary>
    Partial Public Class ImageListBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(value As Object, imageIndex As Integer)
            Me.Value = value : Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ''' <summary>A column of a lookup editor's list.</summary>
    Partial Public Class LookUpColumnInfo
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Property Visible As Boolean = True
        Public Property Alignment As HorzAlignment

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer)
            Me.FieldName = fieldName : Me.Caption = caption : Me.Width = width
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType,
                       formatString As String, visible As Boolean, alignment As HorzAlignment)
            Me.New(fieldName, caption, width)
            Me.FormatType = formatType : Me.FormatString = If(formatString, "") : Me.Visible = visible : Me.Alignment = alignment
        End Sub
    End Class

    Partial Public Class LookUpColumnInfoCollection
        Inherits System.Collections.ObjectModel.Collection(Of LookUpColumnInfo)

        Public Sub AddRange(cols As LookUpColumnInfo())
            For Each c In cols : Add(c) : Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Partial Public Class RepositoryItem
        Implements ISupportInitialize

        ''' <summary>Raised when a setting that an editor shows changes.</summary>
        Public Event PropertiesChanged As EventHandler
        Private mReadOnly As Boolean, mBorder As BorderStyles
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Property Tag As Object

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) OnChanged()
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(value As Boolean)
                mReadOnly = value : OnChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As BorderStyles)
                mBorder = value : OnChanged()
            End Set
        End Property

        Public Sub OnChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Loose equality of two values (same value, or same text).</summary>
        Public Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            Return Object.Equals(a, b) OrElse String.Equals(a.ToString(), b.ToString())
        End Function

        ''' <summary>Text of a value through DisplayFormat (used when it is set).</summary>
        Protected Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If DisplayFormat.FormatString <> "" Then Return DisplayFormat.GetDisplayText(value)
            Return value.ToString()
        End Function

        ''' <summary>
        ''' Empty here, so each setting changed between BeginInit and EndInit raises
        ''' PropertiesChanged at once; DevExpress holds change notifications back until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    Partial Public Class RepositoryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RepositoryItem)

        Public Sub AddRange(items As RepositoryItem())
            For Each i In items : Add(i) : Next
        End Sub
    End Class

    Partial Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private mPwd As Char, mMax As Integer
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public Property NullText As String = ""

        Public Property PasswordChar As Char
            Get
                Return mPwd
            End Get
            Set(value As Char)
                mPwd = value : OnChanged()
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return mMax
            End Get
            Set(value As Integer)
                mMax = value : OnChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New TextEdit)
        End Function

        ''' <summary>Lets a new editor edit with these settings.</summary>
        Protected Function WithMe(ed As BaseEdit) As BaseEdit
            ed.UseProperties(Me)
            Return ed
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If DisplayFormat.FormatString <> "" Then Return DisplayFormat.GetDisplayText(value)
            ' Applies the edit mask whenever DisplayFormat is empty, and only for Numeric masks,
            ' whatever UseMaskAsDisplayFormat says; in DevExpress the mask formats the display
            ' text only when UseMaskAsDisplayFormat is True.
            If Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric AndAlso Mask.EditMask <> "" AndAlso TypeOf value Is IFormattable AndAlso Not TypeOf value Is String Then
                Try
                    Return DirectCast(value, IFormattable).ToString(Mask.EditMask, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return value.ToString()
        End Function
    End Class

    Partial Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New MemoEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private mStyle As TextEditStyles
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public Sub New()
            AddHandler Buttons.Changed, Sub(s, e) OnChanged()
        End Sub

        Public Property TextEditStyle As TextEditStyles
            Get
                Return mStyle
            End Get
            Set(value As TextEditStyles)
                mStyle = value : OnChanged()
            End Set
        End Property

        ''' <summary>
        ''' Both events fire here at once, ButtonPressed first; in DevExpress ButtonPressed comes
        ''' when the button is pushed down, and ButtonClick only after it is released over the
        ''' button.
        ''' </summary>
        Friend Sub RaiseButton(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New ButtonEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemButtonEdit
        Public Property PopupFormSize As Size = New Size(300, 200)
        Public Property ShowIcon As Boolean
        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New MemoExEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Public Event OpenLink As OpenLinkEventHandler
        Friend Sub RaiseOpenLink(sender As Object, e As OpenLinkEventArgs)
            RaiseEvent OpenLink(sender, e)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New HyperLinkEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public Property PopupFormMinSize As Size
        Public Property DropDownRows As Integer = 7
        Public Property ImmediatePopup As Boolean
        Public Event SelectedIndexChanged As EventHandler
        Private ReadOnly mItems As ComboBoxItemCollection

        Public Sub New()
            mItems = CreateItems()
            AddHandler mItems.Changed, Sub(s, e) OnChanged()
        End Sub

        Protected Overridable Function CreateItems() As ComboBoxItemCollection
            Return New ComboBoxItemCollection
        End Function

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Friend Sub RaiseSelectedIndexChanged(sender As Object)
            RaiseEvent SelectedIndexChanged(sender, EventArgs.Empty)
        End Sub

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New ComboBoxEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        Public Property SmallImages As Object
        Public Property LargeImages As Object

        Protected Overrides Function CreateItems() As ComboBoxItemCollection
            Return New ImageComboBoxItemCollection
        End Function

        Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return DirectCast(MyBase.Items, ImageComboBoxItemCollection)
            End Get
        End Property

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim it = Items.GetItem(value)
            If it IsNot Nothing Then Return it.Description
            Return MyBase.GetDisplayText(value)
        End Function

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New ImageComboBoxEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit
        Private mSource As Object, mDisplay As String = "", mValue As String = ""
        Public Property PopupFormMinSize As Size
        Public Property DropDownRows As Integer = 7
        Public Property ImmediatePopup As Boolean
        Public Property BestFitMode As BestFitMode
        Public Property ShowHeader As Boolean = True
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection

        ''' <summary>These settings (callers reach them as Properties, like an editor's).</summary>
        Public ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return Me
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value : OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return mDisplay
            End Get
            Set(value As String)
                mDisplay = If(value, "") : OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return mValue
            End Get
            Set(value As String)
                mValue = If(value, "") : OnChanged()
            End Set
        End Property

        ''' <summary>The rows of the DataSource (DataTable, DataView or list), as shown.</summary>
        Public Function GetRows() As IList
            Dim src = mSource
            If TypeOf src Is DataSet AndAlso DirectCast(src, DataSet).Tables.Count > 0 Then src = DirectCast(src, DataSet).Tables(0)
            If TypeOf src Is DataTable Then Return DirectCast(src, DataTable).DefaultView
            If TypeOf src Is IListSource Then Return DirectCast(src, IListSource).GetList()
            If TypeOf src Is IList Then Return DirectCast(src, IList)
            Return New ArrayList
        End Function

        ''' <summary>A field of a row of the list (a DataRowView, DataRow or object property).</summary>
        Public Shared Function FieldOf(row As Object, field As String) As Object
            If row Is Nothing Then Return Nothing
            If field = "" Then Return row
            If TypeOf row Is DataRowView Then
                Dim v = DirectCast(row, DataRowView)
                If v.Row.Table.Columns.Contains(field) Then Return v(field)
                Return Nothing
            End If
            If TypeOf row Is DataRow Then Return DirectCast(row, DataRow)(field)
            Dim p = TypeDescriptor.GetProperties(row).Find(field, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function

        ''' <summary>The value of the ValueMember field of the row whose DisplayMember text is given.</summary>
        Public Function GetKeyValueByDisplayText(text As String) As Object
            For Each r In GetRows()
                If String.Equals(Convert.ToString(FieldOf(r, DisplayMember)), text) Then Return FieldOf(r, ValueMember)
            Next
            Return Nothing
        End Function

        ''' <summary>The DisplayMember text of the row whose ValueMember is the value.</summary>
        Public Function GetDisplayTextByKeyValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            For Each r In GetRows()
                If SameValue(FieldOf(r, ValueMember), value) Then
                    Dim d = FieldOf(r, DisplayMember)
                    Return If(d Is Nothing OrElse IsDBNull(d), "", d.ToString())
                End If
            Next
            Return ""
        End Function

        ''' <summary>The row whose ValueMember is the value, or Nothing.</summary>
        Public Function GetDataSourceRowByKeyValue(value As Object) As Object
            For Each r In GetRows()
                If SameValue(FieldOf(r, ValueMember), value) Then Return r
            Next
            Return Nothing
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Return GetDisplayTextByKeyValue(value)
        End Function

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New LookUpEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        ''' <summary>Settings of the time part of the drop-down (its buttons).</summary>
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemButtonEdit

        Public Function DateFormat() As String
            If DisplayFormat.FormatString <> "" Then Return DisplayFormat.FormatString
            ' Fixed day/month/year pattern whatever the current culture, unlike DevExpress, whose
            ' date editor defaults to the culture's short date format.
            Return "dd/MM/yyyy"
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat())
            Return value.ToString()
        End Function

        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New DateEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
        Public Property IsFloatValue As Boolean = True
        Public Overrides Function CreateEditor() As BaseEdit
            Return WithMe(New SpinEdit)
        End Function
    End Class

    Partial Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private mCaption As String = "", mChecked As Object = True, mUnchecked As Object = False
        Public Property NullStyle As StyleIndeterminate
        Public Property RadioGroupIndex As Integer = -1
        Public Property AllowGrayed As Boolean
        Public Event CheckedChanged As EventHandler

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value : OnChanged()
            End Set
        End Property

        Public Property ValueChecked As Object
            Get
                Return mChecked
            End Get
            Set(value As Object)
                mChecked = value : OnChanged()
            End Set
        End Property

        Public Property ValueUnchecked As Object
            Get
                Return mUnchecked
            End Get
            Set(value As Object)
                mUnchecked = value : OnChanged()
            End Set
        End Property

        ''' <summary>Whether a value counts as checked (ValueChecked, or True).</summary>
        Public Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If SameValue(value, ValueChecked) Then Return True
            If SameValue(value, ValueUnchecked) Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim d As Double
            If Double.TryParse(value.ToString(), d) Then Return d <> 0
            Return False
        End Function

        Friend Sub RaiseCheckedChanged(sender As Object)
            RaiseEvent CheckedChanged(sender, EventArgs.Empty)
        End Sub

        Public Overrides Function GetDisplayText(value As Object) As String
            Return If(IsChecked(value), "Yes", "No")
        End Function

        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New CheckEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Sub New()
            AddHandler Items.Changed, Sub(s, e) OnChanged()
        End Sub
        Public Overrides Function GetDisplayText(value As Object) As String
            For Each it As RadioGroupItem In Items
                If SameValue(it.Value, value) Then Return it.Description
            Next
            Return MyBase.GetDisplayText(value)
        End Function
    End Class

    Partial Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private mSize As PictureSizeMode
        Public Property SizeMode As PictureSizeMode
            Get
                Return mSize
            End Get
            Set(value As PictureSizeMode)
                mSize = value : OnChanged()
            End Set
        End Property
        Public Overrides Function GetDisplayText(value As Object) As String
            Return ""
        End Function
    End Class

    Partial Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Private mMin As Integer, mMax As Integer = 100
        Public Property Minimum As Integer
            Get
                Return mMin
            End Get
            Set(value As Integer)
                mMin = value : OnChanged()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return mMax
            End Get
            Set(value As Integer)
                mMax = value : OnChanged()
            End Set
        End Property
    End Class

End Namespace

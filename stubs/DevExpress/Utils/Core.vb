' Stand-in for DevExpress (DevExpress.Utils and the editor base types): the shared core that
' every other part of this stand-in builds on. Own code, written from the callers in src/.
Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    ''' <summary>How a value is turned into text: FormatType and a .NET format string.</summary>
    Partial Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Try
                    Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return value.ToString()
        End Function
    End Class

    ''' <summary>A keyboard shortcut of an editor button.</summary>
    Partial Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Partial Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class

    Partial Public Class TextOptions
        Friend Event Changed As EventHandler
        Private mH As HorzAlignment
        Public Property HAlignment As HorzAlignment
            Get
                Return mH
            End Get
            Set(value As HorzAlignment)
                mH = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The WinForms alignment of this horizontal alignment.</summary>
        Public Function ToHorizontal(dflt As HorizontalAlignment) As HorizontalAlignment
            Select Case mH
                Case HorzAlignment.Near : Return HorizontalAlignment.Left
                Case HorzAlignment.Center : Return HorizontalAlignment.Center
                Case HorzAlignment.Far : Return HorizontalAlignment.Right
            End Select
            Return dflt
        End Function
    End Class

    ''' <summary>Font and colours of a control or a part of one.</summary>
    Partial Public Class AppearanceObject
        Public Event Changed As EventHandler
        Private mFont As Font, mFore As Color = Color.Empty, mBack As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property Image As Image

        Public Sub New()
            AddHandler TextOptions.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(value As Font)
                mFont = value : Options.UseFont = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(value As Color)
                mFore = value : Options.UseForeColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(value As Color)
                mBack = value : Options.UseBackColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Puts the appearance that was set onto a WinForms control.</summary>
        Public Sub ApplyTo(c As Control)
            If mFont IsNot Nothing Then c.Font = mFont
            If Not mFore.IsEmpty Then c.ForeColor = mFore
            If Not mBack.IsEmpty Then
                Try
                    c.BackColor = mBack
                Catch ex As ArgumentException ' a transparent colour on a control that can't show one
                    c.BackColor = If(c.Parent IsNot Nothing, c.Parent.BackColor, SystemColors.Window)
                End Try
            End If
        End Sub
    End Class

    Partial Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ' ReadOnly, BorderStyle, DisplayFormat and the other common settings: XtraEditors/Repository.vb.
    ''' <summary>Settings of an editor, shared by a standalone editor (its Properties) and by grid
    ''' cells and bar items that edit through it.</summary>
    Partial Public Class RepositoryItem
        Inherits System.ComponentModel.Component

        Public Property Name As String
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

        ''' <summary>Makes a standalone editor that edits with these settings (grid cells, bar edit items).</summary>
        Public Overridable Function CreateEditor() As DevExpress.XtraEditors.BaseEdit
            Dim ed As New DevExpress.XtraEditors.TextEdit
            Return ed
        End Function

        ''' <summary>The text that a cell or an editor shows for a value.</summary>
        Public Overridable Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return value.ToString()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>Base of every value editor: holds EditValue and raises EditValueChanged.</summary>
    Partial Public Class BaseEdit
        Inherits System.Windows.Forms.UserControl

        Public Event EditValueChanged As EventHandler
        Private mValue As Object

        Public Overridable Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                If Object.Equals(mValue, value) Then Return
                mValue = value
                OnEditValueChanged()
            End Set
        End Property

        Protected Overridable Sub OnEditValueChanged()
            If Not Updating Then ShowValue()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            OnTextChanged(EventArgs.Empty)
        End Sub
    End Class

    Partial Public Class TextEdit
        Inherits BaseEdit
    End Class

End Namespace

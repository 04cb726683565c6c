' Stand-in for the Infragistics controls: the editors (text, check, numeric, option set, date and
' combo), each on the Windows Forms control that does the same work.
Namespace Infragistics.Win.UltraWinEditors

    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A spin editor; Value is the NumericUpDown's, kept between MinValue and MaxValue.
    ''' </summary>
    Public Class UltraNumericEditor
        Inherits NumericUpDown

        ''' <summary>
        ''' MaskInput is only stored here; Infragistics applies it as the editor's input mask.
        ''' </summary>
        Public Property MaskInput As String
        Public Property SpinButtonDisplayStyle As ButtonDisplayStyle

        Public Property MinValue As Object
            Get
                Return Minimum
            End Get
            Set(value As Object)
                Minimum = CDec(value)
            End Set
        End Property

        Public Property MaxValue As Object
            Get
                Return Maximum
            End Get
            Set(value As Object)
                Maximum = CDec(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One radio button per item, stacked; ValueChanged is raised whenever the checked item
    ''' changes, by a click or by setting CheckedIndex.
    ''' </summary>
    Public Class UltraOptionSet
        Inherits Control
        Implements ISupportInitialize

        Private _CheckedIndex As Integer = -1

        Public ReadOnly Property Items As New ValueListItemsCollection
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ItemAppearance As Appearance
        Public Property ItemSpacingVertical As Integer

        Public Event ValueChanged As EventHandler

        Public Sub New()
            AddHandler Items.ItemAdded, AddressOf AddOption
        End Sub

        Private Sub AddOption(ByVal rIndex As Integer, ByVal rItem As ValueListItem)
            Dim tOption As New RadioButton With {.Text = rItem.DisplayText, .Left = 0, .Top = rIndex * (18 + ItemSpacingVertical),
                                                 .Height = 18, .Width = Width, .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top}
            AddHandler tOption.CheckedChanged, Sub() If tOption.Checked Then CheckedIndex = Controls.IndexOf(tOption)
            Controls.Add(tOption)
        End Sub

        Public Property CheckedIndex As Integer
            Get
                Return _CheckedIndex
            End Get
            Set(value As Integer)
                If value = _CheckedIndex Then Return
                _CheckedIndex = value
                For tIndex As Integer = 0 To Controls.Count - 1
                    CType(Controls(tIndex), RadioButton).Checked = (tIndex = value)
                Next
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property CheckedItem As ValueListItem
            Get
                If _CheckedIndex < 0 Then Return Nothing
                Return Items(_CheckedIndex)
            End Get
        End Property

        ''' <summary>
        ''' Read-only here; in Infragistics, setting Value checks the item with that data value.
        ''' </summary>
        Public ReadOnly Property Value As Object
            Get
                Return CheckedItem?.DataValue
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A date typed in the current culture's short form. Value is Nothing while the box holds no
    ''' date, and DateTime then gives MinDate.
    ''' </summary>
    Public Class UltraDateTimeEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Property AlwaysInEditMode As Boolean
        Public Property MinDate As Date = New Date(1753, 1, 1)

        Public Property Value As Object
            Get
                Dim tDate As Date
                If Date.TryParse(Text, tDate) Then Return tDate.Date
                Return Nothing
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", CDate(value).ToShortDateString())
            End Set
        End Property

        Public Property DateTime As Date
            Get
                If Value Is Nothing Then Return MinDate
                Return CDate(Value)
            End Get
            Set(value As Date)
                Me.Value = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' An editable combo whose list shows each item's DisplayText; ReadOnly disables it.
    ''' </summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Public Shadows ReadOnly Property Items As New ValueListItemsCollection
        ''' <summary>
        ''' Both are only stored here: the shadowing AutoCompleteMode leaves the ComboBox's own
        ''' autocomplete off, while Infragistics uses these to suggest and append typed text.
        ''' </summary>
        Public Property AutoSuggestFilterMode As AutoSuggestFilterMode
        Public Shadows Property AutoCompleteMode As AutoCompleteMode

        Public Sub New()
            AddHandler Items.ItemAdded, Sub(rIndex, rItem) MyBase.Items.Insert(rIndex, rItem)
        End Sub

        ''' <summary>
        ''' ReadOnly disables the control here, so it greys out and can't take focus; a read-only
        ''' Infragistics editor stays enabled but refuses edits.
        ''' </summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return Not Enabled
            End Get
            Set(value As Boolean)
                Enabled = Not value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

' Stand-in for the Infragistics controls: the shared Infragistics.Win types that RaceProfiler's
' designer code sets. Appearances and style enums are kept as plain values.
Namespace Infragistics.Win

    ''' <summary>
    ''' Infragistics also has Default as the first member, so an unset value means Default there but
    ''' True here.
    ''' </summary>
    Public Enum DefaultableBoolean
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        None
        Solid
        Dotted
    End Enum

    Public Enum GradientStyle
        Horizontal
        Vertical
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand
    End Enum

    Public Enum ButtonDisplayStyle
        Always
    End Enum

    Public Enum AutoSuggestFilterMode
        Contains
    End Enum

    Public Enum AutoCompleteMode
        SuggestAppend
    End Enum

    ''' <summary>
    ''' Only kept here; nothing paints with these values, whereas Infragistics draws its elements
    ''' with them.
    ''' </summary>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property TextTrimming As TextTrimming
        Public Property TextHAlignAsString As String
    End Class

    Public Class ValueListItem
        Public Property DataValue As Object
        Public Property DisplayText As String

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>
    ''' The items of an option set or combo; ItemAdded tells the owning control of each new item.
    ''' </summary>
    Public Class ValueListItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueListItem)

        Friend Event ItemAdded(ByVal rIndex As Integer, ByVal rItem As ValueListItem)

        Public Overloads Function Add(ByVal rDataValue As Object, ByVal rDisplayText As String) As ValueListItem
            Dim tItem As New ValueListItem With {.DataValue = rDataValue, .DisplayText = rDisplayText}
            Add(tItem)
            Return tItem
        End Function

        Public Sub AddRange(ByVal rItems As ValueListItem())
            For Each tItem In rItems
                Add(tItem)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ValueListItem)
            MyBase.InsertItem(index, item)
            RaiseEvent ItemAdded(index, item)
        End Sub
    End Class

End Namespace

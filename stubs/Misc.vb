' Stand-in for the Infragistics controls: button and label, as Windows Forms gives them.
Namespace Infragistics.Win.Misc

    Public Class UltraButton
        Inherits Button
    End Class

    Public Class UltraLabel
        Inherits Label
    End Class

End Namespace

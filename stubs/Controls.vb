' A small replacement for the unavailable vendor control library, written for this project
' from its callers: not the vendor's code. The appearance settings are kept as plain
' properties; the vendor's drawing is not rebuilt.

Namespace Infragistics.Win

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

    Public Enum TextRenderingMode
        GdiPlus
    End Enum

    Public Enum UIElementBorderStyle
        Solid
        Dotted
    End Enum

    Public Enum DefaultableBoolean
        [False]
    End Enum

    Public Enum GradientStyle
        Vertical
        Horizontal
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

End Namespace

Namespace Infragistics.Win.UltraWinEditors

    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.Misc

    Public Class UltraLabel
        Inherits Label
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinCalcManager

    ' Computes the grid's formula columns: [Key] names another column of the same row.
    ' The formula is handed on to the DataTable's own expression engine.
    Public Class UltraCalcManager
        Inherits Component
        Implements ISupportInitialize

        Public Property ContainingControl As ContainerControl

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub AddFormulaColumn(ByVal table As DataTable, ByVal key As String, ByVal formula As String)
            table.Columns.Add(key, GetType(Object), formula)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

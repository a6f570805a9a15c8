' Stand-in for the Infragistics.Win shared types (appearance and style settings): only what the
' project's screens set. The values are kept on the objects; nothing here draws them.
Imports System.Drawing

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        Solid
        Dotted
    End Enum

    Public Enum GradientStyle
        [Default]
        Vertical
        Horizontal
        Elliptical
        VerticalBump
    End Enum

    Public Enum GradientAlignment
        [Default]
        Element
    End Enum

    Public Enum TextTrimming
        [Default]
        EllipsisCharacter
        EllipsisWord
    End Enum

    Public Enum HeaderStyle
        [Default]
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum AutoCompleteMode
        [Default]
        None
        Append
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum DropDownListAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum SpinButtonDisplayStyle
        [Default]
        None
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default]
        Office2007
    End Enum

    ''' <summary>Colours and text settings of a part of a control. Kept, not drawn, except where the
    ''' grid copies them onto its cells (see UltraGrid).</summary>
    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderColor2 As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle = GradientStyle.Default
        Public Property BackGradientAlignment As GradientAlignment = GradientAlignment.Default
        Public Property TextTrimming As TextTrimming = TextTrimming.Default
        Public Property TextHAlign As HAlign = HAlign.Default

        ''' <summary>The designer writes the alignment by name ("Left", "Center", "Right").</summary>
        Public Property TextHAlignAsString As String
            Get
                Return TextHAlign.ToString()
            End Get
            Set(value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property
    End Class

End Namespace

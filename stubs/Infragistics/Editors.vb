' Stand-in for the Infragistics editor controls the screens use: a text editor, a button, a
' colour picker and a date column for a DataGridView, each on the Windows Forms control it extends.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A TextBox that raises ValueChanged when its text changes.</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Event ValueChanged(sender As Object, e As EventArgs)

        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        ''' <summary>The hint for an empty editor (kept, not drawn).</summary>
        Public Property NullText As String = ""

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A button showing the chosen colour; clicking it opens a ColorDialog.</summary>
    Public Class UltraColorPicker
        Inherits Button
        Implements ISupportInitialize

        Private _value As Color = Color.Empty

        Public Property Value As Color
            Get
                Return _value
            End Get
            Set(value As Color)
                _value = value
                BackColor = If(value.IsEmpty, SystemColors.Control, Color.FromArgb(255, value))
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog() With {.Color = If(_value.IsEmpty, Color.White, _value)}
                If dlg.ShowDialog(Me) = DialogResult.OK Then Value = dlg.Color
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.Misc

    Public Class UltraButton
        Inherits Button
    End Class

End Namespace

Namespace Infragistics.Win.UltraDataGridView

    ''' <summary>A DataGridView column for dates: a text column that keeps the date settings.</summary>
    Public Class UltraDateTimeEditorColumn
        Inherits DataGridViewTextBoxColumn

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        ''' <summary>For DataGridViewColumn.Clone, which makes the copy with a parameterless constructor.</summary>
        Public Sub New()
        End Sub

        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property DropDownCalendarAlignment As DropDownListAlignment
        Public Property SpinButtonAlignment As SpinButtonDisplayStyle
        Public Property MaskInput As String = ""
        Public Property PromptChar As Char
        ''' <summary>The value a new row's cell starts with.</summary>
        Public Property DefaultNewRowValue As Object

        Private _grid As DataGridView

        Protected Overrides Sub OnDataGridViewChanged()
            MyBase.OnDataGridViewChanged()
            If _grid IsNot Nothing Then RemoveHandler _grid.DefaultValuesNeeded, AddressOf Grid_DefaultValuesNeeded
            _grid = DataGridView
            If _grid IsNot Nothing Then AddHandler _grid.DefaultValuesNeeded, AddressOf Grid_DefaultValuesNeeded
        End Sub

        Private Sub Grid_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs)
            If DefaultNewRowValue IsNot Nothing Then e.Row.Cells(Index).Value = DefaultNewRowValue
        End Sub

        Public Overrides Function Clone() As Object
            Dim c = DirectCast(MyBase.Clone(), UltraDateTimeEditorColumn)
            c.DisplayStyle = DisplayStyle
            c.DropDownCalendarAlignment = DropDownCalendarAlignment
            c.SpinButtonAlignment = SpinButtonAlignment
            c.MaskInput = MaskInput
            c.PromptChar = PromptChar
            c.DefaultNewRowValue = DefaultNewRowValue
            Return c
        End Function
    End Class

End Namespace

' Stand-in for System.Windows.Forms.DataGridViewCheckBoxColumn, declared in source so that the
' designers' New System.Windows.Forms.DataGridViewCheckBoxColumn binds here. Mono 6.8 ignores a check
' box cell's TrueValue and FalseValue: a cell holding the TrueValue "Y" shows unticked, and a click
' stores the text "True" or "False" in place of "Y" or "N". The column's cell is Mono's own check box
' cell, with what Mono gets wrong done over: the tick drawn from TrueValue, the click toggling from it,
' and the ticked or cleared box stored as TrueValue or FalseValue. A column with no TrueValue (bound
' to a Yes/No field) is left to Mono as it is.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles

Namespace Global.System.Windows.Forms
    Public Class DataGridViewCheckBoxColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New Cell())
        End Sub

        Public Property TrueValue() As Object
            Get
                Return CType(CellTemplate, Cell).TrueValue
            End Get
            Set(ByVal value As Object)
                CType(CellTemplate, Cell).TrueValue = value
            End Set
        End Property

        Public Property FalseValue() As Object
            Get
                Return CType(CellTemplate, Cell).FalseValue
            End Get
            Set(ByVal value As Object)
                CType(CellTemplate, Cell).FalseValue = value
            End Set
        End Property

        Public Class Cell
            Inherits DataGridViewCheckBoxCell

            ' The box as it stands: the edited tick while a click is being edited, else the value.
            Private Function Ticked(ByVal value As Object) As Boolean
                If EditingCellValueChanged Then Return CBool(EditingCellFormattedValue)
                Return Object.Equals(value, TrueValue)
            End Function

            Public Overrides Sub PrepareEditingCellForEdit(ByVal selectAll As Boolean)
                If TrueValue Is Nothing Then MyBase.PrepareEditingCellForEdit(selectAll) : Return
                EditingCellFormattedValue = Object.Equals(Value, TrueValue)
            End Sub

            Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
                If TrueValue Is Nothing OrElse [ReadOnly] Then MyBase.OnContentClick(e) : Return
                If Not IsInEditMode Then DataGridView.BeginEdit(False)
                EditingCellFormattedValue = Not CBool(EditingCellFormattedValue)
                EditingCellValueChanged = True
                DataGridView.InvalidateCell(Me)
            End Sub

            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
                If TrueValue Is Nothing Then Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
                Return If(CBool(formattedValue), TrueValue, FalseValue)
            End Function

            Protected Overrides Sub Paint(ByVal graphics As Drawing.Graphics, ByVal clipBounds As Drawing.Rectangle, ByVal cellBounds As Drawing.Rectangle, ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
                If TrueValue Is Nothing Then
                    MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
                    Return
                End If
                MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
                If (paintParts And DataGridViewPaintParts.ContentForeground) <> 0 Then
                    CheckBoxRenderer.DrawCheckBox(graphics, New Drawing.Point(cellBounds.X + (cellBounds.Width - 13) \ 2, cellBounds.Y + (cellBounds.Height - 13) \ 2), If(Ticked(value), CheckBoxState.CheckedNormal, CheckBoxState.UncheckedNormal))
                End If
            End Sub
        End Class
    End Class
End Namespace

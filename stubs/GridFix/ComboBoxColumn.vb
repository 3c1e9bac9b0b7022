' The real System.Windows.Forms.DataGridViewComboBoxColumn with a mend for Mono 6.8, in this assembly so
' that the program's stand-in (stubs/Desktop/DataGridViewComboBoxColumn.vb, declared under that name)
' can inherit it. Mono's combo box cell bound to a DataSource neither turns the picked item's text into
' its ValueMember value (the edit stores the text, or ends in DataError "... is not a valid value for
' Int32") nor shows a stored value as its DisplayMember text, and its drop-down opens on the first item
' instead of the cell's own (which the edit then stores). As the .NET cell does, this cell looks the
' text or the value up in its DataSource and opens the drop-down on the cell's item. A cell with no
' DataSource or ValueMember is left to Mono as it is.
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class ComboBoxColumn
    Inherits DataGridViewComboBoxColumn

    Public Sub New()
        CellTemplate = New ComboBoxCell()
    End Sub
End Class

Public Class ComboBoxCell
    Inherits DataGridViewComboBoxCell

    ''' <summary>The DataSource's items, Nothing when the cell has no DataSource or ValueMember.</summary>
    Private Function BoundItems() As IList
        If DataSource Is Nothing OrElse String.IsNullOrEmpty(ValueMember) Then Return Nothing
        Dim source As IListSource = TryCast(DataSource, IListSource)
        If source IsNot Nothing Then Return source.GetList()
        Return TryCast(DataSource, IList)
    End Function

    ''' <summary>The item's property of that name (the item itself when no name is given).</summary>
    Private Shared Function Member(ByVal item As Object, ByVal name As String) As Object
        If String.IsNullOrEmpty(name) Then Return item
        Return TypeDescriptor.GetProperties(item)(name).GetValue(item)
    End Function

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
        Dim items As IList = BoundItems()
        If items IsNot Nothing Then
            For Each item As Object In items
                If Convert.ToString(Member(item, DisplayMember)) = Convert.ToString(formattedValue) Then Return Member(item, ValueMember)
            Next
        End If
        Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
    End Function

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        Dim items As IList = BoundItems()
        If items IsNot Nothing AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
            For Each item As Object In items
                If Convert.ToString(Member(item, ValueMember)) = Convert.ToString(value) Then Return Convert.ToString(Member(item, DisplayMember))
            Next
        End If
        Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim box As ComboBox = TryCast(DataGridView.EditingControl, ComboBox)
        If box IsNot Nothing AndAlso BoundItems() IsNot Nothing Then box.SelectedIndex = box.FindStringExact(Convert.ToString(initialFormattedValue))
    End Sub
End Class

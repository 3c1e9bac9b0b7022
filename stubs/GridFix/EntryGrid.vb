' The real System.Windows.Forms.DataGridView with a mend for Mono 6.8, in an assembly of its own so
' that the program's stand-in (stubs/Desktop/DataGridView.vb, declared as
' System.Windows.Forms.DataGridView) can inherit it. Mono's grid, bound to a list (the program binds
' DataTables), calls CurrencyManager.AddNew as soon as the new row is entered, and again from the
' position change that AddNew causes, so an empty row is committed and the typed values go to a
' second pending row; it never ends that pending row (no EndCurrentEdit) when the user leaves the row
' or the grid, so the row typed last is not in the table when the form saves it; and when such a row
' is ended, Mono's DataView reports it as added once more, which the grid shows as an extra row.
' As the .NET grid does, this adds the row only when the user starts to edit the new row, and ends
' it (an empty one is cancelled) when the user leaves that row or the grid; leaving the grid also
' ends an edit of an existing row. Mono's Delete key also removes the selected rows without raising
' UserDeletingRow; as on .NET, each row is asked first and a cancelled one is kept. Mono also moves the
' list's position to the row the user enters; the new row lies past the list's end, so the position
' stops on the last item and the grid follows it there: a click on the new row from another row lands
' on the last item row (and typing overwrites it). The position is put on the last item first, as when
' the user comes from that row, so that the clicked cell is kept. On .NET it changes nothing.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class EntryGrid
    Inherits DataGridView

    Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private Adding As Boolean

    ''' <summary>The grid's binding manager on Mono, Nothing when not bound.</summary>
    Private ReadOnly Property Manager() As CurrencyManager
        Get
            If Not OnMono OrElse DataSource Is Nothing OrElse BindingContext Is Nothing Then Return Nothing
            Return TryCast(BindingContext(DataSource, DataMember), CurrencyManager)
        End Get
    End Property

    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        If Manager Is Nothing Then MyBase.OnUserAddedRow(e)
    End Sub

    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        Dim cm As CurrencyManager = Manager
        If cm Is Nothing OrElse e.RowIndex <> NewRowIndex OrElse Adding Then
            MyBase.OnCellBeginEdit(e)
            Return
        End If
        ' The grid puts the added item just above its new row and makes it current; edit it there.
        e.Cancel = True
        cm.AddNew()
        Adding = True
        CurrentCell = Rows(cm.Position).Cells(e.ColumnIndex)
        BeginEdit(True)
    End Sub

    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        Dim cm As CurrencyManager = Manager
        If cm IsNot Nothing AndAlso rowIndex = NewRowIndex AndAlso rowIndex = cm.Count AndAlso cm.Position <> rowIndex - 1 Then cm.Position = rowIndex - 1
        Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
    End Function

    Protected Overrides Sub OnRowLeave(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnRowLeave(e)
        If Adding Then EndAdding()
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        If Adding Then
            EndAdding()
        ElseIf Manager IsNot Nothing Then
            Manager.EndCurrentEdit()
        End If
    End Sub

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If OnMono AndAlso e.KeyCode = Keys.Delete AndAlso AllowUserToDeleteRows Then
            Dim selected(SelectedRows.Count - 1) As DataGridViewRow
            SelectedRows.CopyTo(selected, 0)
            For Each row As DataGridViewRow In selected
                If row.IsNewRow Then Continue For
                Dim ask As New DataGridViewRowCancelEventArgs(row)
                OnUserDeletingRow(ask)
                If ask.Cancel Then row.Selected = False
            Next
            If selected.Length > 0 AndAlso SelectedRows.Count = 0 Then Return True
        End If
        Return MyBase.ProcessDataGridViewKey(e)
    End Function

    ''' <summary>Ends the added item, or cancels it when nothing was typed into it.</summary>
    Private Sub EndAdding()
        Adding = False
        Dim cm As CurrencyManager = Manager
        If cm Is Nothing OrElse cm.Position < 0 Then Return
        For Each p As PropertyDescriptor In cm.GetItemProperties()
            Dim v As Object = p.GetValue(cm.Current)
            If v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso Not "".Equals(v) Then
                cm.EndCurrentEdit()
                ' Mono's DataView tells of the ended item as added once more; the grid then shows it twice.
                If Rows.Count - 1 > cm.Count Then Rows.RemoveAt(Rows.Count - 2)
                Return
            End If
        Next
        ' Taking the row out while the grid moves its current cell would leave that move with a row
        ' number past the end: take it out when the move is over, and let the grid renew the number.
        Dim item As IEditableObject = TryCast(cm.Current, IEditableObject)
        If item Is Nothing Then Return
        BeginInvoke(New MethodInvoker(Sub()
                                          item.CancelEdit()
                                          If CurrentCell IsNot Nothing Then CurrentCell = CurrentCell
                                      End Sub))
    End Sub
End Class

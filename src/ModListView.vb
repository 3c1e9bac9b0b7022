''' <summary>
''' Refills a ListView from a query run on the shared myCon, myCmd and myReader, adding one item per
''' row.
''' </summary>
Module ModListView
    ''' <summary>
    ''' Column 0 becomes the item text and columns 1 through No_of_Cols become subitems, so
    ''' No_of_Cols = 3 needs four columns in the query. An error is shown and rethrown, and Finally
    ''' closes the reader.
    ''' </summary>
    Public Sub mtd_ListView_Items_Add(ByVal myListview As ListView, ByVal SqlQuery As String, ByVal No_of_Cols As Integer)
        Dim Col As Integer
        Dim Item As ListViewItem
        myListview.Items.Clear()
        myCmd = New System.Data.OleDb.OleDbCommand(SqlQuery, myCon)
        myReader = myCmd.ExecuteReader
        Try
            While myReader.Read()
                Item = myListview.Items.Add(myReader(0))
                If No_of_Cols = 1 Then
                Else
                    For Col = 1 To No_of_Cols
                        Item.SubItems.Add(myReader(Col))
                    Next
                End If
            End While
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Throw
        Finally
            myReader.Close()
        End Try


    End Sub
End Module

''' <summary>
''' Resets the data-entry controls of a form in one call: text boxes and NumericTextBox controls are
''' emptied, date pickers set to today at midnight, combo boxes moved to their first item, grids
''' unbound and list views emptied. ClearControls walks a fixed set of depths rather than recursing:
''' the form's own controls, the children of a GroupBox on the form, and inside a TabControl each
''' TabPage's direct children plus the children of a GroupBox on a page. Controls nested any deeper,
''' or inside other containers such as a Panel, keep their values.
''' </summary>
Public Class ControlsClass

    Public Shared Sub ClearControls(ByVal myForm As Form)

        ' Any exception ends the walk and is swallowed, so controls after the failing one keep
        ' their values and the caller sees no error.
        Try
            For Each c As Control In myForm.Controls


                ' Each level repeats the same chain of type tests. If NumericTextBox derives from
                ' TextBox the TextBox branch takes it first; either way its Text ends up empty.
                If TypeOf c Is TextBox Then
                    c.Text = ""


                ElseIf TypeOf c Is DateTimePicker Then
                    Dim _dt As DateTimePicker = DirectCast(c, DateTimePicker)
                    ' Date.Now.Date drops the time of day, so the picker shows today at midnight.
                    _dt.Value = Date.Now.Date


                ElseIf TypeOf c Is ComboBox Then
                    Dim _cmb As ComboBox = DirectCast(c, ComboBox)
                    ' Setting SelectedIndex to 0 on an empty combo box would throw, so empty ones
                    ' are left alone.
                    If _cmb.Items.Count > 0 Then
                        _cmb.SelectedIndex = 0

                    End If


                ElseIf TypeOf c Is NumericControl.NumericTextBox Then
                    c.Text = ""

                ElseIf TypeOf c Is DataGridView Then
                    Dim _Grid As DataGridView = DirectCast(c, DataGridView)
                    ' Unbinding clears rows that came from a data source; rows added directly to
                    ' the grid are not removed by this.
                    _Grid.DataSource = Nothing

                ElseIf TypeOf c Is ListView Then
                    Dim _lst As ListView = DirectCast(c, ListView)
                    _lst.Items.Clear()

                ElseIf TypeOf c Is GroupBox Then
                    For Each _c As Control In c.Controls


                        If TypeOf _c Is TextBox Then
                            _c.Text = ""


                        ElseIf TypeOf _c Is DateTimePicker Then
                            Dim _dt As DateTimePicker = DirectCast(_c, DateTimePicker)
                            _dt.Value = Date.Now.Date


                        ElseIf TypeOf _c Is ComboBox Then
                            Dim _cmb As ComboBox = DirectCast(_c, ComboBox)
                            If _cmb.Items.Count > 0 Then
                                _cmb.SelectedIndex = 0

                            End If


                        ElseIf TypeOf _c Is NumericControl.NumericTextBox Then
                            _c.Text = ""

                        ElseIf TypeOf _c Is DataGridView Then
                            Dim _Grid As DataGridView = DirectCast(_c, DataGridView)
                            _Grid.DataSource = Nothing


                        ElseIf TypeOf _c Is ListView Then
                            Dim _lst As ListView = DirectCast(_c, ListView)
                            _lst.Items.Clear()
                        End If
                    Next

                ElseIf TypeOf c Is TabControl Then
                    ' Non-TabPage children of the TabControl are ignored, and each TabPage is
                    ' handled whether or not it is the selected one.
                    For Each _c As Control In c.Controls


                        If TypeOf _c Is TabPage Then
                            For Each _d As Control In _c.Controls


                                ' A group box on a page is entered one level; any other control on
                                ' the page is reset by the chain in the Else branch.
                                If TypeOf _d Is GroupBox Then
                                    For Each _e As Control In _d.Controls


                                        If TypeOf _e Is TextBox Then
                                            _e.Text = ""


                                        ElseIf TypeOf _e Is DateTimePicker Then
                                            Dim _dt As DateTimePicker = DirectCast(_e, DateTimePicker)
                                            _dt.Value = Date.Now.Date


                                        ElseIf TypeOf _e Is ComboBox Then
                                            Dim _cmb As ComboBox = DirectCast(_e, ComboBox)
                                            If _cmb.Items.Count > 0 Then
                                                _cmb.SelectedIndex = 0

                                            End If


                                        ElseIf TypeOf _e Is NumericControl.NumericTextBox Then
                                            _e.Text = ""

                                        ElseIf TypeOf _e Is DataGridView Then
                                            Dim _Grid As DataGridView = DirectCast(_e, DataGridView)
                                            _Grid.DataSource = Nothing


                                        ElseIf TypeOf _e Is ListView Then
                                            Dim _lst As ListView = DirectCast(_e, ListView)
                                            _lst.Items.Clear()
                                        End If

                                    Next



                                Else

                                    ' Same resets as at form level, for controls placed directly
                                    ' on the page.
                                    If TypeOf _d Is TextBox Then
                                        _d.Text = ""


                                    ElseIf TypeOf _d Is DateTimePicker Then
                                        Dim _dt As DateTimePicker = DirectCast(_d, DateTimePicker)
                                        _dt.Value = Date.Now.Date


                                    ElseIf TypeOf _d Is ComboBox Then
                                        Dim _cmb As ComboBox = DirectCast(_d, ComboBox)
                                        If _cmb.Items.Count > 0 Then
                                            _cmb.SelectedIndex = 0

                                        End If


                                    ElseIf TypeOf _d Is NumericControl.NumericTextBox Then
                                        _d.Text = ""

                                    ElseIf TypeOf _d Is DataGridView Then
                                        Dim _Grid As DataGridView = DirectCast(_d, DataGridView)
                                        _Grid.DataSource = Nothing


                                    ElseIf TypeOf _d Is ListView Then
                                        Dim _lst As ListView = DirectCast(_d, ListView)
                                        _lst.Items.Clear()
                                    End If

                                End If
                            Next
                        End If
                    Next

                End If
            Next

        Catch ex As Exception


        End Try

    End Sub

End Class

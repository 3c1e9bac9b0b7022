Imports System.IO
''' <summary>
''' Starts the program as a user does: a fresh database made from SMGS.sql, the licence form's
''' Trial button and the login. Tests run one at a time (one collection).
''' </summary>
Module TestSupport

    Public Function AppFile(ByVal name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>Closes what a test left open and removes the database, so that the next connection makes it anew.</summary>
    Public Sub FreshDatabase(Optional ByVal FirstLogin As String = "N")
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not TypeOf f Is frmlogin Then f.Dispose()
        Next
        If myCon.State <> ConnectionState.Closed Then myCon.Close()
        File.Delete(AppFile("SMGS.mdb"))
        File.Delete(AppFile("LInfo.xml"))
        File.WriteAllText(AppFile("Settings.xml"), "<NewDataSet><Data><FirstLogin>" & FirstLogin & "</FirstLogin></Data></NewDataSet>")
        m_LoginUser = Nothing
        ' As on a new start: the print type is the text printer's until a login reads LInfo.xml.
        LaserPrint = False : ReceiptNoEnable = False
    End Sub

    ''' <summary>The licence form's Trial button; gives the login form it opens.</summary>
    Public Function Trial() As frmlogin
        Dim licence As New SerialKeyForm
        licence.Show()
        licence.RTB_10.PerformClick()
        Return Application.OpenForms.OfType(Of frmlogin)().Last()
    End Function

    ''' <summary>Trial and login on the database as it is: gives the main menu.</summary>
    Public Function Login(ByVal user As String, ByVal password As String) As MainMenuForm
        Dim loginForm As frmlogin = Trial()
        loginForm.txtUserId.Text = user
        loginForm.txtPassword.Text = password
        loginForm.ButLogin.PerformClick()
        Return Application.OpenForms.OfType(Of MainMenuForm)().Last()
    End Function

    ''' <summary>Fresh database, Trial, login as admin: gives the main menu.</summary>
    Public Function StartAsAdmin() As MainMenuForm
        FreshDatabase()
        Return Login("admin", "admin")
    End Function

    ''' <summary>Clicks the main menu's entry and gives the form it opened.</summary>
    Public Function OpenFromMenu(Of T As Form)(ByVal menu As MainMenuForm, ByVal area As String, ByVal caption As String) As T
        Dim areaItem As ToolStripMenuItem = menu.MenuStrip1.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = area)
        areaItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = caption).PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Runs the action, answering each message box it shows (OK, or the given answer), and gives
    ''' the boxes' texts in order.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                                       texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                       f.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' A command on the program's shared connection, with its values bound in order. (Tests can't
    ''' name OleDbCommand: the program's stand-in and System.Data both declare it.)
    ''' </summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Common.DbCommand
        If myCon.State = ConnectionState.Closed Then myCon.Open()
        Dim cmd As Common.DbCommand = myCon.CreateCommand()
        cmd.CommandText = text
        For Each v As Object In values
            Dim p As Common.DbParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & cmd.Parameters.Count
            p.Value = v
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Starts a program through the framework's own Process type (the program declares a stand-in
    ''' of that name, so tests can't name it); the result is used late-bound.
    ''' </summary>
    Public Function StartProcess(ByVal file As String, ByVal args As String, Optional ByVal redirectOutput As Boolean = False) As Object
        Dim info As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = redirectOutput, .WorkingDirectory = Application.StartupPath}
        Dim real As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
        Return real.GetMethod("Start", {GetType(ProcessStartInfo)}).Invoke(Nothing, {info})
    End Function

    ''' <summary>Raises a control's protected event method (OnClick, OnSelectionChangeCommitted...), as the user's click or pick does.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, Optional ByVal args As EventArgs = Nothing)
        If args Is Nothing Then args = EventArgs.Empty
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Runs the action with the thread's culture set to the named one (a machine of that culture), then puts the culture back.</summary>
    Public Sub InCulture(ByVal name As String, ByVal action As Action)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            action()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>Runs the action; each modal window that opens meanwhile (picker, input box, message box) is handed to answer once.</summary>
    Public Sub Dialogs(ByVal answer As Action(Of Form), ByVal action As Action)
        Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.Modal AndAlso f.Visible AndAlso Not before.Contains(f) AndAlso Not seen.Contains(f) Then seen.Add(f) : answer(f)
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub
End Module

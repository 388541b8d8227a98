<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh copy of the database where the program looks for it, the login
''' of the seeded Admin, and an answer to each message box that the code shows.
''' </summary>
Public Module TestSupport
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private wb_Hooked As Boolean

    ''' <summary>
    ''' Makes 100/DB/AirCare.mdb and Department.mdb beside the program from src/DB/*.sql, as the
    ''' build does, with no Organizer.ini, then logs the Admin in.
    ''' </summary>
    Public Sub FreshDatabase(Optional ByVal Login As Boolean = True)
        Dim ls_Dir As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        Dim ls_Src As String = ls_Dir
        Do Until IO.File.Exists(IO.Path.Combine(ls_Src, "src", "DB", "AirCare.sql"))
            ls_Src = IO.Path.GetDirectoryName(ls_Src)
        Loop
        IO.Directory.CreateDirectory(IO.Path.Combine(ls_Dir, "100", "DB"))
        Sqlite(IO.Path.Combine(ls_Dir, "100", "DB", "AirCare.mdb"), IO.Path.Combine(ls_Src, "src", "DB", "AirCare.sql"))
        Sqlite(IO.Path.Combine(ls_Dir, "Department.mdb"), IO.Path.Combine(ls_Src, "src", "DB", "Department.sql"))
        IO.File.Delete(IO.Path.Combine(ls_Dir, "Organizer.ini"))
        Messages.Clear()
        wl_Dialogs.ForEach(Sub(d) d.Dispose())
        wl_Dialogs.Clear()
        Answer = DialogResult.OK
        If Not wb_Hooked Then
            AddHandler Application.Idle, AddressOf CloseMessageBoxes
            wb_Hooked = True
        End If
        If ow_Main Is Nothing OrElse ow_Main.IsDisposed Then
            ' The main window is the default instance, as Sub Main makes it (ModLogin enables its menus).
            Dim lo_Forms = GetType(frmMain).Assembly.GetType("My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
            ow_Main = lo_Forms.frmMain
            Dim lh_Handle As IntPtr = ow_Main.Handle
        End If
        log_usrID = 0
        If Not Login Then Exit Sub
        Assert.True(wf_Login("Admin", "demo"))
        ' Under Mono an MDI child loads only once its main window is shown; the main window's
        ' login is answered, and its logout timer stopped, as the session rows go with each database.
        If Not ow_Main.Visible Then
            OnDialog(Of frmLogin)(Sub(d)
                                      d.txtLogin.Text = "Admin"
                                      d.txtPassword.Text = "demo"
                                      d.btnOK.PerformClick()
                                  End Sub)
            ow_Main.Show()
            ow_Main.tmrlogout.Stop()
        End If
    End Sub

    ''' <summary>
    ''' The program leaves its closed dialogs to the finalizer, which under Mono fails once their
    ''' owner's fonts are gone; the dialogs a test filled are disposed with the next database.
    ''' </summary>
    Private ReadOnly wl_Dialogs As New List(Of Form)

    ''' <summary>Fills the next dialog of type T once it is shown (ShowDialog blocks the caller).</summary>
    Public Sub OnDialog(Of T As Form)(ByVal Fill As Action(Of T))
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         Dim lo_Form As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                         If lo_Form IsNot Nothing AndAlso lo_Form.Visible Then
                             RemoveHandler Application.Idle, lo_Handler
                             wl_Dialogs.Add(lo_Form)
                             Fill(lo_Form)
                         End If
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    ''' <summary>
    ''' Answers the next open or save file dialog as the user does: types the path and presses its
    ''' Open or Save button (a save over an existing file asks first, and takes Answer).
    ''' </summary>
    Public Sub OnFileDialog(ByVal Path As String)
        Dim lo_Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         Dim lo_Form As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                         If lo_Form Is Nothing Then Exit Sub
                         RemoveHandler Application.Idle, lo_Handler
                         Dim lo_Dialog = lo_Form.GetType().GetField("owner", lo_Flags).GetValue(lo_Form)
                         CType(GetType(FileDialog).GetField("fileNameComboBox", lo_Flags).GetValue(lo_Dialog), ComboBox).Text = Path
                         CType(GetType(FileDialog).GetField("openSaveButton", lo_Flags).GetValue(lo_Dialog), Button).PerformClick()
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    ''' <summary>Raises a control's protected On... method, as a user's click or pick does.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {Args})
        Application.DoEvents()
    End Sub

    ''' <summary>Picks a value as the user does, so that SelectionChangeCommitted is raised.</summary>
    Public Sub Pick(ByVal Cbo As ComboBox, ByVal Value As Object)
        Cbo.SelectedValue = Value
        Raise(Cbo, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    Public Sub ClickRow(ByVal Grid As DataGridView, ByVal Row As Integer)
        Dim li_Col As Integer = Grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        Grid.CurrentCell = Grid.Rows(Row).Cells(li_Col)
        Raise(Grid, "OnCellClick", New DataGridViewCellEventArgs(li_Col, Row))
    End Sub

    Private Sub Sqlite(ByVal Db As String, ByVal Sql As String)
        IO.File.Delete(Db)
        Dim lo_Info As New ProcessStartInfo("sqlite3", """" & Db & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using lo_Proc As Process = Process.Start(lo_Info)
            lo_Proc.StandardInput.Write(IO.File.ReadAllText(Sql))
            lo_Proc.StandardInput.Close()
            lo_Proc.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Notes the text of each open message box and closes it with Answer.
    ''' </summary>
    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each lo_Form As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The program leaves closed dialogs to the finalizer, which under Mono fails at unload
            ' (an owned form's layout after its fonts are gone): they are left undisposed instead.
            GC.SuppressFinalize(lo_Form)
            If lo_Form.GetType().Name = "MessageBoxForm" Then
                Dim lo_Field = lo_Form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(lo_Field Is Nothing, lo_Form.Text, CStr(lo_Field.GetValue(lo_Form))))
                lo_Form.DialogResult = Answer
                lo_Form.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens a form the way the main window opens it: a child of ow_Main, shown.
    ''' </summary>
    Public Function Open(Of T As {Form, New})() As T
        Dim lo_Form As New T
        lo_Form.MdiParent = ow_Main
        lo_Form.Show()
        Application.DoEvents()
        Return lo_Form
    End Function

    ''' <summary>
    ''' The text of the newest list that the Excel stand-in wrote (its names carry the time to the millisecond).
    ''' </summary>
    Public Function NewestCsv() As String
        Return IO.File.ReadAllText(IO.Directory.GetFiles(IO.Path.GetTempPath(), "Excel-*.csv").Max())
    End Function

    Public Function Scalar(ByVal Sql As String) As Object
        Return clsDataStore.Access.GetSingleValue(Sql)
    End Function
End Module

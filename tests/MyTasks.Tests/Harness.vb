Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program pointed at the stand-ins that stubs/start runs, an empty
''' database for each test, seeds written with prepared statements, and answers to the dialogs that
''' a test opens.
''' </summary>
Public Module Harness
    Public Const UserA As String = "a0000000-0000-0000-0000-000000000001"
    Public Const UserB As String = "b0000000-0000-0000-0000-000000000002"
    Public ReadOnly TestFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "MyTasks.Tests")
    Public ReadOnly PhoneLog As String = IO.Path.Combine(IO.Path.GetTempPath(), "MyTasks.dials.log")

    Private Function Open() As MySqlConnection
        Dim cn As New MySqlConnection("Server=127.0.0.1;User ID=mytasks;Password=mytasks;Database=sugarcrm;GuidFormat=None")
        cn.Open()
        Return cn
    End Function

    ''' <summary>Runs a statement whose values are @p0, @p1, ... in order.</summary>
    Public Function Exec(ByVal sSQL As String, ParamArray values() As Object) As Object
        Using cn As MySqlConnection = Open(), cmd As New MySqlCommand(sSQL, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub AddTask(ByVal sID As String, ByVal sUser As String, ByVal sName As String, ByVal sStatus As String, ByVal sPriority As String)
        Exec("INSERT INTO tasks (id, name, assigned_user_id, status, priority, deleted) VALUES (@p0, @p1, @p2, @p3, @p4, 0)", sID, sName, sUser, sStatus, sPriority)
    End Sub

    ''' <summary>
    ''' Empties the database and the test folder, seeds users alice (password alice-pw) and bob,
    ''' writes the INI file that points the program at the stand-ins, and logs alice in.
    ''' </summary>
    Public Sub Reset()
        DisposeForms()
        If IO.Directory.Exists(TestFolder) Then IO.Directory.Delete(TestFolder, True)
        IO.Directory.CreateDirectory(TestFolder)
        IO.File.Delete(PhoneLog)
        modINI.gsIniFilePath = IO.Path.Combine(TestFolder, "MyTasks_Settings.ini")
        modError.gsErrorLogFile = IO.Path.Combine(TestFolder, "ErrorLog.txt")
        gsPhoneNumberDialAsFile = IO.Path.Combine(TestFolder, "DialAs.xml")
        IO.File.WriteAllText(modINI.gsIniFilePath, "[Settings]" & vbLf & "gsWebServicePath=http://127.0.0.1:8765/" & vbLf & "gsSugarURL=http://127.0.0.1:8765/soap.php" & vbLf & "gsPhoneIP=127.0.0.1:8766" & vbLf)
        LoadProgramSettings()
        SaveSetting(MyTasks.My.MyProject.Application.Info.AssemblyName, "Settings", "giStartupView", StartupView_e.OnlyShowMyRecords)
        gsPhonePassword = "phone"
        gbOkToCloseApplication = False
        Using cn As MySqlConnection = Open(), rdr As MySqlDataReader = New MySqlCommand("SHOW TABLES", cn).ExecuteReader()
            Dim tables As New List(Of String)
            While rdr.Read()
                tables.Add(rdr.GetString(0))
            End While
            rdr.Close()
            For Each sTable As String In tables
                Call New MySqlCommand("DELETE FROM `" & sTable & "`", cn).ExecuteNonQuery()
            Next
        End Using
        Const sUser As String = "INSERT INTO users (id, user_name, user_hash, first_name, last_name, status, deleted) VALUES (@p0, @p1, MD5(@p2), @p3, '', 'Active', 0)"
        Exec(sUser, UserA, "alice", "alice-pw", "Alice")
        Exec(sUser, UserB, "bob", "bob-pw", "Bob")
        gsUserID = UserA
        gsUserName = "alice"
    End Sub

    ''' <summary>Disposes the open forms here, before a finalizer would on another thread.</summary>
    Public Sub DisposeForms()
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(i).Dispose()
        Next
    End Sub

    ''' <summary>Lets the forms run for a while.</summary>
    Public Sub Pump(ByVal dSeconds As Double)
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        While oWatch.Elapsed.TotalSeconds < dSeconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Once a form whose type is named sTypeName shows (a dialog that the test then opens), runs
    ''' answer on it from a timer of this thread, so that a modal dialog is answered.
    ''' </summary>
    Public Sub WhenShown(ByVal sTypeName As String, ByVal answer As Action(Of Form))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oShown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = sTypeName AndAlso f.Visible)
                                    If oShown Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    answer(oShown)
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with the button sButton; its text lands in the list returned.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal sButton As String) As List(Of String)
        Dim texts As New List(Of String)
        WhenShown("MessageBoxForm", Sub(f)
                                        texts.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                        f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick()
                                    End Sub)
        Return texts
    End Function

    ''' <summary>A frmMain shown as the program shows it, then listing alice's open tasks.</summary>
    Public Function ShowMain() As frmMain
        Dim f As New frmMain
        f.Show()
        ' Load took the test runner's first argument for the user id.
        gsUserID = UserA
        gsUserName = "alice"
        f.LoadTheList()
        Return f
    End Function

    ''' <summary>Runs a form's own private event handler, as the event it handles would.</summary>
    Public Sub RaiseHandler(ByVal oForm As Form, ByVal sHandler As String, ByVal e As EventArgs)
        oForm.GetType().GetMethod(sHandler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oForm, {oForm, e})
    End Sub

    Public Function Column(ByVal oList As ListView, ByVal iColumn As Integer) As String()
        Return oList.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(iColumn).Text).ToArray()
    End Function
End Module

''' <summary>A test class whose tests each start on an empty database and leave no form open.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Public Sub New()
        Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub
End Class

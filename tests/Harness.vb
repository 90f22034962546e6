''' <summary>
''' Runs the program's forms on one thread of their own, as the program does, and answers the
''' message boxes a run shows: with the answers a test queued, else with Yes or OK.
''' </summary>
Friend Module Harness
    Private ui As Thread
    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private answerer As System.Windows.Forms.Timer
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Shown As New List(Of String)
    Public SettingsRoot As String

    Public Sub Run(ByVal a As Action)
        If ui Is Nothing Then
            ui = New Thread(AddressOf Pump)
            ui.IsBackground = True
            ui.SetApartmentState(ApartmentState.STA)
            ui.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim(False)
        work.Add(Sub()
                     Try
                         a()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(180000) Then Throw New TimeoutException("The program did not answer.")
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Sub Pump()
        answerer = New System.Windows.Forms.Timer()
        answerer.Interval = 50
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
        For Each a As Action In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
            Dim r As DialogResult = DialogResult.Yes
            If Answers.Count > 0 Then r = Answers.Dequeue()
            ' Yes stands for OK on a box that has no Yes button.
            Dim buttons As FieldInfo = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
            If r = DialogResult.Yes AndAlso buttons IsNot Nothing AndAlso CType(buttons.GetValue(f), MessageBoxButtons) = MessageBoxButtons.OK Then r = DialogResult.OK
            f.DialogResult = r
        Next
    End Sub

    ''' <summary>
    ''' Starts the program's main window with a settings folder of its own: a new one when fresh,
    ''' else the one the last start used.
    ''' </summary>
    Public Function Start(Optional ByVal fresh As Boolean = True) As Form1
        Dim f As Form1 = Nothing
        Run(Sub()
                If fresh Or SettingsRoot Is Nothing Then
                    SettingsRoot = Path.Combine(Path.GetTempPath(), "nornelio-tests-" & Guid.NewGuid().ToString("N"))
                    Directory.CreateDirectory(SettingsRoot)
                End If
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", SettingsRoot)
                Environment.SetEnvironmentVariable("XDG_DATA_HOME", SettingsRoot & "/data")
                nornelio.My.MyProject.Forms.Form1 = Nothing
                ' A new process starts with the grid not yet drawn.
                no_dsp = True
                Shown.Clear()
                f = nornelio.My.MyProject.Forms.Form1
                f.Show()
                Application.DoEvents()
                ' The test host's own arguments reach the program's command line as a file name.
                Shown.RemoveAll(Function(t) t.StartsWith("File not found." & vbCrLf & "--"))
            End Sub)
        Return f
    End Function

    ''' <summary>
    ''' Closes the main window as the user does; the close may be refused.
    ''' </summary>
    Public Sub Close(ByVal f As Form1)
        Run(Sub()
                f.Close()
                Application.DoEvents()
            End Sub)
    End Sub

    ''' <summary>
    ''' The working list's rows, as the program keeps them.
    ''' </summary>
    Public Function Rows() As String()
        Return File.ReadAllLines(napp_path.Replace("\", "/") & "arborcad_file_temp.tmp")
    End Function

    ''' <summary>
    ''' The settings folder's demo file, which startup writes.
    ''' </summary>
    Public Function DemoFile() As String
        Return napp_path.Replace("\", "/") & "arborcad_demo/arborcad_zdemo.axt"
    End Function

    ''' <summary>
    ''' Calls a member of the main window that the program keeps private.
    ''' </summary>
    Public Function Invoke(ByVal f As Form1, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return m.Invoke(f, args)
    End Function
End Module

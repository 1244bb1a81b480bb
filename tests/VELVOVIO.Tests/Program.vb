Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports VELVOVIO.My

''' <summary>
''' Runs every test on one UI thread, as the program runs, and drives the program's own forms.
''' </summary>
Friend Module Program
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub OnUi(test As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        work.Add(Sub()
                     Try
                         test()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Lets timers tick and windows paint for the given time.</summary>
    Sub Wait(milliseconds As Integer)
        Dim until As Integer = Environment.TickCount + milliseconds
        While Environment.TickCount < until
            Windows.Forms.Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Starts at the splash, as My.Application does, and presses a language button. The test host
    ''' starts from its own folder, so AppPath is pointed at the program's files beside the tests.
    ''' </summary>
    Sub StartIn(language As String)
        NewStart()
        Dim splash As FRMSplash = MyProject.Forms.FRMSplash
        splash.Show()
        AppPath = ProgramFolder()
        IO.Directory.CreateDirectory(App7ProjPath)
        CallPrivate(splash, "CMDSprache" & language & "_Click", splash, EventArgs.Empty)
        Wait(300)
    End Sub

    Sub StartInGerman()
        StartIn("DE")
    End Sub

    '''<summary>Disposes the windows of an earlier start, so that the next start loads them anew.</summary>
    Sub NewStart()
        With MyProject.Forms
            .FRMFM4_A = Nothing : .FRMFM4_AA = Nothing : .FRMFM4_D = Nothing : .FRMFM4_DA = Nothing : .FRMFM4_W = Nothing
            .FRMFM4 = Nothing : .MDIForm1 = Nothing : .FRMSplash = Nothing
        End With
    End Sub

    Function ProgramFolder() As String
        Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    End Function

    ''' <summary>
    ''' Answers the next file dialog as a user with no earlier dialogs would: types the name and presses OK.
    ''' Mono's dialog opens in the folder it remembers when its start folder is missing, so that is an empty one.
    ''' </summary>
    Sub Answer(dialog As FileDialog, name As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(FileDialog).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", NewFolder()})
        Dim timer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim form As Form = GetType(FileDialog).GetField("form", flags).GetValue(dialog)
                                   If form Is Nothing OrElse Not form.Visible Then Return
                                   timer.Stop()
                                   DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = name
                                   DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "velvovio-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: one thread for every form, as the program has one, run in a folder of
''' their own where the form's Windows paths and the host stand-ins' records land.
''' </summary>
Module Ui
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartThread()
    Private hostsInstalled As Boolean
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "otzar-tests")).FullName

    Private Function StartThread() As Thread
        Dim thread As New Thread(Sub()
                                     For Each job As Action In work.GetConsumingEnumerable()
                                         job()
                                     Next
                                 End Sub) With {.IsBackground = True}
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Public ReadOnly Property Saved As WindowsApplication1.My.MySettings
        Get
            Return WindowsApplication1.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Runs body on the forms' thread, in the tests' folder, and throws what it threw.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             Environment.CurrentDirectory = Folder
                             body()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Starts the tray form as the program does (Application.Run shows and activates it), from
    ''' settings reset to their defaults and then changed by settings, and hands it to body; the
    ''' form goes when body is done.
    ''' </summary>
    Sub WithForm(ByVal body As Action(Of חפש_באוצר), Optional ByVal settings As Action = Nothing)
        Run(Sub()
                Saved.הפעל_לבד = False
                Saved.מחדלשות = False
                Saved.מחדלאוצר = True
                Saved.זכור_מקש_חם = ""
                If settings IsNot Nothing Then settings()
                Saved.Save()
                Dim form As New חפש_באוצר
                form.Show()
                form.Activate()
                Pump(500)
                Try
                    body(form)
                Finally
                    form.NotifyIcon1.Visible = False
                    form.Dispose()
                End Try
            End Sub)
    End Sub

    ''' <summary>Runs a command of this machine and returns what it printed; given input, only writes it.</summary>
    Function Command(ByVal name As String, ByVal arguments As String, Optional ByVal input As String = Nothing) As String
        Dim start As New ProcessStartInfo(name, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = input Is Nothing, .RedirectStandardInput = input IsNot Nothing}
        Using running As Process = Process.Start(start)
            If input Is Nothing Then Return running.StandardOutput.ReadToEnd()
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(input)
            running.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
            running.StandardInput.Close()
            running.WaitForExit()
            Return ""
        End Using
    End Function

    ''' <summary>Copies text as a user does, through the X clipboard.</summary>
    Sub Copy(ByVal text As String)
        Command("xclip", "-selection clipboard", text)
    End Sub

    ''' <summary>A left click on the tray icon, handed to the icon as its tray window hands it on.</summary>
    Sub ClickIcon(ByVal form As חפש_באוצר)
        GetType(NotifyIcon).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    ''' <summary>
    ''' Puts the host stand-ins' programs where the form looks for them, closes every host window
    ''' and record, then opens the windows of these roles (otzar, responsa, explorer).
    ''' </summary>
    Sub Hosts(ByVal ParamArray roles() As String)
        Dim hostsExe As String = """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hosts", "Hosts.exe") & """"
        If Not hostsInstalled Then Process.Start("mono", hostsExe).WaitForExit()
        hostsInstalled = True
        Command("pkill", "-f ""exe record""")
        Pump(500)
        For Each record As String In Directory.GetFiles(".", "*.txt")
            File.Delete(record)
        Next
        For Each role As String In roles
            Process.Start("mono", hostsExe & " " & role).WaitForExit()
        Next
        Pump(1500)
    End Sub

    ''' <summary>What was typed into the host window of that role, once it has stopped coming.</summary>
    Function Typed(ByVal role As String) As String
        Dim record As String = role & ".txt", seen As String = Nothing
        For waited As Integer = 0 To 20
            Pump(300)
            Dim now As String = If(File.Exists(record), File.ReadAllText(record), Nothing)
            If now IsNot Nothing AndAlso now = seen Then Exit For
            seen = now
        Next
        Return seen
    End Function

    ''' <summary>Opens and closes the list, as a user does who picks its selected item.</summary>
    Sub Choose(ByVal list As ToolStripComboBox)
        list.ComboBox.DroppedDown = True
        Pump(200)
        list.ComboBox.DroppedDown = False
    End Sub

    Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs action, which opens a modal dialog, and hands the dialog to answer, which must close
    ''' it. Returns what answer returned, or Nothing when no dialog opened.
    ''' </summary>
    Function Dialog(ByVal action As Action, ByVal answer As Func(Of Form, Object)) As Object
        Dim result As Object = Nothing
        Using timer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms
                                           If open.Modal Then
                                               timer.Stop()
                                               result = answer(open)
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return result
    End Function

    ''' <summary>The text of the message box that action shows, answered with reply.</summary>
    Function Message(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As String
        Return Dialog(action, Function(box)
                                  Dim text As Object = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                  box.DialogResult = reply
                                  Return text
                              End Function)
    End Function
End Module

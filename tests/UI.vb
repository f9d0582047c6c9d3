Imports System.Threading

''' <summary>
''' Runs each test body on its own STA thread, so that My.Forms gives it fresh default forms, and
''' answers the modal boxes that a job opens, as a user would.
''' </summary>
Module UI
    Public Seen As New List(Of String)

    Sub Run(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                Finally
                                    For Each f As Form In New ArrayList(Application.OpenForms)
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(90000), "the test's UI thread did not finish")
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Sub Pump(Optional ByVal ms As Integer = 300)
        Dim stopAt As Date = Date.Now.AddMilliseconds(ms)
        While Date.Now < stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers every modal box it opens: answer may handle a box and
    ''' return True; otherwise MsgInfo, MsgError and Report get their OK button, others Close. Each
    ''' box's kind and title goes into Seen.
    ''' </summary>
    Sub Answering(ByVal action As Action, Optional ByVal answer As Func(Of Form, Boolean) = Nothing)
        Seen.Clear()
        Dim done As New HashSet(Of Form)
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In New ArrayList(Application.OpenForms)
                                    If Not f.Modal OrElse Not f.Visible OrElse done.Contains(f) Then Continue For
                                    done.Add(f)
                                    Dim title As String = f.Text
                                    If TypeOf f Is NorreRix.MsgInfo Then title = CType(f, NorreRix.MsgInfo).Title.Text
                                    If TypeOf f Is NorreRix.Report Then title = CType(f, NorreRix.Report).Title.Text
                                    Seen.Add(f.GetType.Name & ": " & title)
                                    ' Answered from the box's own loop, so that a box it opens in turn is answered too.
                                    Dim box As Form = f
                                    f.BeginInvoke(Sub()
                                                      If answer IsNot Nothing AndAlso answer(box) Then Return
                                                      If TypeOf box Is NorreRix.MsgInfo Then
                                                          CType(box, NorreRix.MsgInfo).Button.PerformClick()
                                                      ElseIf TypeOf box Is NorreRix.Report Then
                                                          CType(box, NorreRix.Report).btOK.PerformClick()
                                                      Else
                                                          box.Close()
                                                      End If
                                                  End Sub)
                                Next
                            End Sub
        tm.Start()
        Try
            action()
            Pump()
        Finally
            tm.Stop()
            tm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the program's key and every key the tuning values live under.
    ''' </summary>
    Sub ClearRegistry()
        Registry.CurrentUser.DeleteSubKeyTree("Software", False)
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE", False)
        ' The keys that every Windows has, with none of the tuning values in them.
        For Each key As String In {"Tcpip\Parameters", "Tcpip\ServiceProvider", "Dnscache\Parameters", "NetBT\Parameters", "LanmanServer\Parameters"}
            Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\" & key).Close()
        Next
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings").Close()
        IO.File.Delete(OriginalFile)
    End Sub

    ''' <summary>
    ''' The path the program writes its first-run backup to.
    ''' </summary>
    Public ReadOnly OriginalFile As String = Application.StartupPath + "\OriginalSettings.scs"

    Public Const Tcpip As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"

    ''' <summary>
    ''' Raises a control's event as the control itself does, through its protected On method.
    ''' </summary>
    Sub Fire(ByVal target As Object, ByVal eventName As String, ByVal args As EventArgs)
        target.GetType.GetMethod("On" & eventName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType}, Nothing).Invoke(target, {args})
    End Sub

    Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(Controls(c))
        Next
        Return all
    End Function

    ''' <summary>
    ''' Answers a file dialog: types the path and clicks its Open or Save button.
    ''' </summary>
    Function FileAnswer(ByVal path As String) As Func(Of Form, Boolean)
        Return Function(f As Form)
                   Dim name = Controls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If name Is Nothing Then Return False
                   name.Text = path
                   Controls(f).OfType(Of Button).First(Function(b) b.Text.Contains("Open") Or b.Text.Contains("Save")).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Starts the trial with the program's own demo key, answering the first-run box.
    ''' </summary>
    Function StartTrial() As NorreRix.DaldaDor
        Dim f = StartMain()
        f.txtEmail.Text = "user@example.com"
        Answering(Sub() f.btActivationOK.PerformClick())
        Return f
    End Function


    Public Const ProgramKey As String = "HKEY_CURRENT_USER\Software\GARNOVO Software\SCXP"

    ''' <summary>
    ''' The processes whose command line names the program.
    ''' </summary>
    Function Programs(ByVal exe As String) As IEnumerable(Of Process)
        Dim found As New List(Of Process)
        For Each dir As String In IO.Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Not Integer.TryParse(IO.Path.GetFileName(dir), pid) OrElse pid = Process.GetCurrentProcess.Id Then Continue For
            Try
                If IO.File.ReadAllText(dir & "/cmdline").Contains(exe) Then found.Add(Process.GetProcessById(pid))
            Catch
            End Try
        Next
        Return found
    End Function


    ''' <summary>
    ''' Shows the main form as the program does: Load, then Shown (Check_Activation).
    ''' </summary>
    Function StartMain() As NorreRix.DaldaDor
        Dim f As NorreRix.DaldaDor = NorreRix.My.MyProject.Forms.DaldaDor
        Answering(Sub() f.Show())
        Return f


    End Function
End Module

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
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(180000), "the test's UI thread did not finish")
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
                                    If answer IsNot Nothing AndAlso answer(f) Then Continue For
                                    If TypeOf f Is NorreRix.MsgInfo Then
                                        CType(f, NorreRix.MsgInfo).Button.PerformClick()
                                    ElseIf TypeOf f Is NorreRix.Report Then
                                        CType(f, NorreRix.Report).btOK.PerformClick()
                                    Else
                                        f.Close()
                                    End If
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
    End Sub

    Public Const ProgramKey As String = "HKEY_CURRENT_USER\Software\GARNOVO Software\SCXP"

    ''' <summary>
    ''' Shows the main form as the program does: Load, then Shown (Check_Activation).
    ''' </summary>
    Function StartMain() As NorreRix.DaldaDor
        Dim f As NorreRix.DaldaDor = NorreRix.My.MyProject.Forms.DaldaDor
        Answering(Sub() f.Show())
        Console.WriteLine(String.Join(" | ", Seen))
        Return f

    End Function
End Module

Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Windows.Forms
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Win
    ''' <summary>The program's forms on one STA thread whose messages the tests pump. Modal dialogs are answered
    ''' from a timer; the program's messages are read from the tray balloon (ShowBalloonMessages on).</summary>
    Friend Module Ui
        Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
        Private ReadOnly Worker As Thread = StartWorker()
        Private Failure As Exception

        Private Function StartWorker() As Thread
            Dim t As New Thread(Sub()
                                    SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                    AddHandler Application.ThreadException, Sub(s, e) Failure = e.Exception
                                    For Each a As Action In Work.GetConsumingEnumerable()
                                        a()
                                    Next
                                End Sub) With {.IsBackground = True}
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            Return t
        End Function

        ''' <summary>Runs the body on the forms' thread and rethrows what failed there.</summary>
        Sub Run(body As Action)
            Dim err As ExceptionDispatchInfo = Nothing
            Using done As New ManualResetEventSlim()
                Work.Add(Sub()
                             Try
                                 Failure = Nothing
                                 body()
                                 If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
                             Catch ex As Exception
                                 err = ExceptionDispatchInfo.Capture(ex)
                             Finally
                                 done.Set()
                             End Try
                         End Sub)
                done.Wait()
            End Using
            If err IsNot Nothing Then err.Throw()
        End Sub

        ''' <summary>A start as the program's: signed out, ControlApp.Start, the main form shown. Mono reads the settings
        ''' of the entry program's .config, here the test host's, so those of this machine are set first (the server's
        ''' address from tests/App.config, read as a file: Mono's AppSettings may come back empty to a second thread).</summary>
        Function Start() As frmMain
            Settings.Default.WebServiceURL = ServerUrl()
            Settings.Default.Sucursal = 1
            Settings.Default.ShowBalloonMessages = True
            ControlApplication.isUserLogged = False
            ControlApp.Start()
            ControlApp.MainForm.Show()
            WaitFor(Function() ControlApp.MainForm.Visible)
            Return ControlApp.MainForm
        End Function

        Function ServerUrl() As String
            Dim config As New Xml.XmlDocument()
            config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
            Return config.SelectSingleNode("//appSettings/add[@key='WebServiceURL']/@value").Value
        End Function

        Sub WaitFor(condition As Func(Of Boolean))
            Dim until As Date = Date.Now.AddSeconds(60)
            Do Until condition()
                Application.DoEvents()
                If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
                If Date.Now > until Then Throw New TimeoutException()
                Thread.Sleep(20)
            Loop
        End Sub

        ''' <summary>LoginDashboardView: the fields, then cmdLogin, until the login has answered.</summary>
        Sub LogIn(view As LoginDashboardView, login As String, password As String)
            view.txtLogin.Text = login
            view.txtPassword.Text = password
            view.cmdLogin.PerformClick()
            WaitFor(Function() view.cmdLogin.Enabled)
        End Sub

        ''' <summary>A click on a command of the main form's ribbon or application menu.</summary>
        Sub Click(main As frmMain, command As String)
            Dim cmd As Object = Member(main, command)
            cmd.GetType().GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cmd, {Member(main, "ribbon1")})
        End Sub

        Private Function Member(o As Object, name As String) As Object
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim field As FieldInfo = o.GetType().GetField(name, flags)
            Return If(field IsNot Nothing, field.GetValue(o), o.GetType().GetProperty(name, flags).GetValue(o))
        End Function

        ''' <summary>Answers the next dialog of type T while its ShowDialog runs.</summary>
        Sub Answer(Of T As Form)(handler As Action(Of T))
            Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                       If dialog Is Nothing Then Return
                                       timer.Dispose()
                                       Try
                                           handler(dialog)
                                       Catch ex As Exception
                                           Failure = ex
                                           dialog.Close()
                                       End Try
                                   End Sub
            timer.Start()
        End Sub

        ''' <summary>The text of the balloons shown on the tray icon, which are closed.</summary>
        Function Balloon() As String
            Dim balloons As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "BalloonWindow").ToList()
            Dim text As String = String.Join("|", balloons.Select(Function(f) f.Text))
            balloons.ForEach(Sub(f) f.Close())
            Return text
        End Function

        Function Message(key As String) As String
            Return ControlApplication.AppResources.GetString(key)
        End Function
    End Module
End Namespace

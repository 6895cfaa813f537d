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

        ''' <summary>A click on a command of the ribbon or application menu of the main form or of a view.</summary>
        Sub Click(owner As Control, command As String)
            Dim cmd As Object = Member(owner, command)
            cmd.GetType().GetMethod("PerformClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(cmd, {Member(owner, "ribbon1")})
        End Sub

        ''' <summary>A click on a command of a form's or a control's command manager, as its command bar gives it.</summary>
        Sub Command(owner As Control, manager As String, key As String)
            Dim m As Object = Member(owner, manager)
            Dim cmd As Object = CType(m.Commands, IEnumerable).Cast(Of Object)().First(Function(c) c.Key = key)
            m.GetType().GetMethod("OnCommandClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, {cmd})
        End Sub

        ''' <summary>A click on the item of a control's context menu that stands for the command key.</summary>
        Sub MenuClick(control As Control, key As String)
            control.ContextMenuStrip.Show(control, Drawing.Point.Empty)
            Dim item As ToolStripItem = control.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Tag IsNot Nothing AndAlso CObj(i.Tag).Key = key)
            item.PerformClick()
            control.ContextMenuStrip.Close()
        End Sub

        ''' <summary>A key pressed in a control, as its KeyDown handlers see it.</summary>
        Sub Press(control As Control, key As Keys)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {New KeyEventArgs(key)})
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

        ''' <summary>Answers the next message box with its button of that text; or the next input box of that title, with
        ''' the text typed in.</summary>
        Sub Reply(button As String, Optional title As String = Nothing, Optional text As String = Nothing)
            Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) If(title Is Nothing, f.GetType().Name = "MessageBoxForm", f.Text = title))
                                       If box Is Nothing Then Return
                                       timer.Dispose()
                                       If text IsNot Nothing Then box.Controls.OfType(Of TextBox)().Single().Text = text
                                       box.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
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

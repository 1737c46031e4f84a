Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread with its own message loop, as the program does:
''' the forms' default instances belong to the thread that made them.
''' </summary>
Module Ui
    Private uiThread As Thread
    Private main As ConnectionForm

    ''' <summary>The connection screen, shown once as at the program's start.</summary>
    Public Function Form() As ConnectionForm
        If main Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            uiThread = New Thread(Sub()
                                      main = My.MyProject.Forms.ConnectionForm
                                      main.Show()
                                      ready.Set()
                                      Application.Run(main)
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
        End If
        Return main
    End Function

    ''' <summary>Runs f on the UI thread and returns its result.</summary>
    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Form().Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        Form().Invoke(a)
    End Sub

    ''' <summary>Starts a on the UI thread without waiting (for code that opens a modal box).</summary>
    Public Sub Post(ByVal a As Action)
        Form().BeginInvoke(a)
    End Sub

    ''' <summary>Polls cond on the UI thread until it holds or the time is up.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Double = 20) As Boolean
        Dim stopAt As Date = Date.Now.AddSeconds(seconds)
        Do
            If Run(cond) Then Return True
            Thread.Sleep(100)
        Loop While Date.Now < stopAt
        Return False
    End Function

    ''' <summary>Clicks c as the mouse does (shown and enabled): its Click event runs the program's handler (a label has no PerformClick).</summary>
    Public Sub Click(ByVal c As Control)
        Assert.True(Run(Function() c.Visible And c.Enabled), c.Name & " is hidden or disabled")
        Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty}))
    End Sub

    ''' <summary>The text of the message box open now, or Nothing (Mono's message box is a form holding it in msgbox_text).</summary>
    Public Function BoxText() As String
        Return Run(Function()
                       For Each f As Form In Application.OpenForms
                           Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                           If t IsNot Nothing Then Return CStr(t.GetValue(f))
                       Next
                       Return Nothing
                   End Function)
    End Function
End Module

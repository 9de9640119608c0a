Imports System.Threading

''' <summary>
''' Runs test bodies on one Windows Forms thread, as the program runs, and answers the modal windows
''' that the program opens the way a user would.
''' </summary>
Public Module UI
    Private host As Form
    Private loopThread As Thread

    Public ReadOnly Property Window() As frmMain
        Get
            Return Global.RC32.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            loopThread = New Thread(Sub()
                                        Dim f As New Form()
                                        Dim handle As IntPtr = f.Handle
                                        host = f
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
            loopThread.SetApartmentState(ApartmentState.STA)
            loopThread.IsBackground = True
            loopThread.Start()
            ready.WaitOne()
        End If
        host.Invoke(body)
    End Sub

    ''' <summary>
    ''' Ends the Windows Forms thread, which closes its windows there, before the process ends.
    ''' </summary>
    Public Sub Quit()
        If host Is Nothing Then Return
        host.Invoke(New Action(AddressOf Application.ExitThread))
        loopThread.Join()
    End Sub

    ''' <summary>
    ''' Runs body while each modal window that opens is handed in turn to the next answer (an
    ''' unanswered one is closed). Returns "title: text" for every window met.
    ''' </summary>
    Public Function Answering(ByVal body As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                                           Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           seen.Add(f.Text & ": " & If(field Is Nothing, "", field.GetValue(f)))
                                           Dim answer As Action(Of Form) = If(seen.Count <= answers.Length, answers(seen.Count - 1), Sub(x) x.Close())
                                           f.BeginInvoke(answer, f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' An answer that clicks the button with this text.
    ''' </summary>
    Public Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) FindButton(f, text).PerformClick()
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then Return CType(c, Button)
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module

Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's modal dialogs from a WinForms timer started before the click, and runs
''' the message loop while the program's own timers work.
''' </summary>
Friend Module Dialogs

    ''' <summary>Runs the action on the next modal dialog that opens.</summary>
    Public Function Answer(action As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                               If dialog Is Nothing Then Exit Sub
                               t.Stop()
                               action(dialog)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Types the path into the next file dialog and presses Save or Open, after the
    ''' optional action.</summary>
    Public Sub AnswerFile(path As String, Optional beforeClosing As Action = Nothing)
        Answer(Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   If beforeClosing IsNot Nothing Then beforeClosing()
                   dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub)
    End Sub

    ''' <summary>Closes the next message box; its text goes to the list.</summary>
    Public Function AnswerMessage(messages As List(Of String)) As Timer
        Return Answer(Sub(dialog)
                   messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                   dialog.Close()
               End Sub)
    End Function

    ''' <summary>Runs the message loop for the given seconds, or until the condition holds.</summary>
    Public Sub Pump(seconds As Double, Optional until As Func(Of Boolean) = Nothing)
        Dim stopAt As Date = Now.AddSeconds(seconds)
        While Now < stopAt AndAlso (until Is Nothing OrElse Not until())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)

    ''' <summary>
    ''' Runs a test's body on the one thread that all tests share. Mono's X11 driver wakes the
    ''' thread that started it for each BeginInvoke, so that thread has to be the one that pumps.
    ''' </summary>
    Public Sub OnUiThread(body As Action)
        Static ui As Threading.Thread
        If ui Is Nothing Then
            ui = New Threading.Thread(Sub()
                                          For Each item As Action In work.GetConsumingEnumerable()
                                              item()
                                          Next
                                      End Sub) With {.IsBackground = True}
            ui.SetApartmentState(Threading.ApartmentState.STA)
            ui.Start()
        End If
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A shown Form1 on default settings, with the popup keyboard off.</summary>
    Public Function NewForm1() As PRINERIA.Form1
        Global.PRINERIA.My.Settings1.Default.Reset()
        Global.PRINERIA.My.Settings1.Default.Keyboards = False
        Dim f As New PRINERIA.Form1()
        f.Show()
        Return f
    End Function

    Public Function TempFile(name As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "prineria-tests")
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.Delete(path)
        Return path
    End Function
End Module

Imports System.IO
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user does. A window that a job opens with ShowDialog is
''' answered from a timer started before the click, which ticks inside the dialog's own loop.
''' </summary>
Friend Module UI
    ''' <summary>Puts fresh databases beside the program and closes what a test left open.</summary>
    Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        For Each db As String In Directory.GetFiles(Path.Combine(Application.StartupPath, "db"))
            File.Copy(db, Path.Combine(Application.StartupPath, Path.GetFileName(db)), True)
        Next
    End Sub

    Function OpenMain() As jdic
        Dim main As New jdic
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Once a window of type T shows, act runs on it; then it closes, if act left it open.</summary>
    Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(fits)
                If f Is Nothing OrElse Not f.Visible Then Return
                timer.Stop()
                act(f)
                If Not f.IsDisposed AndAlso f.Visible Then f.Close()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box with the button given; returns what it showed.</summary>
    Function WhenMessage(ByVal answer As DialogResult) As Message
        Dim seen As New Message
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      seen.Caption = f.Text
                      seen.Text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                      f.DialogResult = answer
                  End Sub)
        Return seen
    End Function

    Class Message
        Public Caption As String
        Public Text As String
    End Class

    ''' <summary>Runs SQL straight on a database beside the program, to set up or read back a case.</summary>
    Function Sql(ByVal db As String, ByVal command As String) As Object
        Using conn As New SqliteConnection("Data Source=" & Path.Combine(Application.StartupPath, db))
            conn.Open()
            Return New SqliteCommand(command, conn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Raises a control's Click or key event through its protected On... method, as a user does.</summary>
    Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Presses Enter in a box, as the keyboard does.</summary>
    Sub Enter(ByVal c As Control)
        Raise(c, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Types text into the search box and presses Enter.</summary>
    Sub Search(ByVal main As jdic, ByVal text As String)
        main.cmbSearch.Text = text
        Enter(main.cmbSearch)
    End Sub
End Module

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a player does: answers each dialog the moment it opens, presses keys through
''' the form's KeyDown and waits while the form's timers tick.
''' </summary>
Friend Module Drive
    Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal command As String, ByVal reply As System.Text.StringBuilder, ByVal length As Integer, ByVal callback As Integer) As Integer
    Declare Function GetKeyState Lib "user32" (ByVal key As Integer) As Integer
    Declare Sub keybd_event Lib "user32" (ByVal key As Byte, ByVal scan As Byte, ByVal flags As Integer, ByVal extra As IntPtr)

    ReadOnly RowKeys() As Keys = {Keys.NumPad7, Keys.NumPad8, Keys.NumPad9, Keys.NumPad4, Keys.NumPad5, Keys.NumPad6, Keys.NumPad1, Keys.NumPad2, Keys.NumPad3, Keys.NumPad0}

    ''' <summary>Runs action on the dialog's own thread once a form of type T (and named name) is shown.</summary>
    Function Answer(Of T As Form)(ByVal action As Action(Of T), Optional ByVal name As String = Nothing) As Thread
        Dim watcher As New Thread(Sub()
                                      Dim until As Date = Now.AddSeconds(30)
                                      Do While Now < until
                                          Dim found As T = Nothing
                                          Try
                                              found = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (name Is Nothing OrElse x.GetType().Name = name))
                                          Catch ex As InvalidOperationException
                                          End Try
                                          If found IsNot Nothing Then
                                              Thread.Sleep(100)
                                              found.Invoke(Sub() action(found))
                                              Exit Sub
                                          End If
                                          Thread.Sleep(50)
                                      Loop
                                  End Sub)
        watcher.IsBackground = True
        watcher.Start()
        Return watcher
    End Function

    ''' <summary>Keeps the text of the next message box and presses its button.</summary>
    Function AnswerMessageBox(ByVal seen As List(Of String)) As Thread
        Return Answer(Of Form)(Sub(box)
                                   seen.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                   box.Controls.OfType(Of Button)().First().PerformClick()
                               End Sub, "MessageBoxForm")
    End Function

    ''' <summary>Shows Form1 and picks a mode on the title screen (0 beginner, 1 normal).</summary>
    Function StartGame(ByVal level As Integer) As Form1
        GameState.closefg = 0
        Answer(Of Form5)(Sub(t) Call If(level = 0, t.syosinsya, t.normal).PerformClick())
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ''' <summary>Stops the countdown of an unfinished game and closes the form.</summary>
    Sub Finish(ByVal f As Form1)
        DirectCast(Field(f, "ProTimer"), System.Timers.Timer).Stop()
        f.Close()
        f.Dispose()
    End Sub

    Sub Press(ByVal f As Form1, ByVal ParamArray presses() As Keys)
        Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each k As Keys In presses
            onKeyDown.Invoke(f, New Object() {New KeyEventArgs(k)})
        Next
    End Sub

    ''' <summary>Types text with the keypad: the row key until the vowel, + for the voiced or small
    ''' character, → to confirm, and / to switch to the table that holds it.</summary>
    Sub TypeText(ByVal f As Form1, ByVal text As String)
        Dim tables() As Object = {Field(f, "hiragana"), Field(f, "katakana")}
        Dim suuzi() As String = Field(f, "suuzi")
        For Each c As String In text.Select(Function(x) x.ToString())
            Dim mode% = 2, si% = (Array.IndexOf(suuzi, c) + 9) Mod 10, bo% = 0, ex% = 0
            For m As Integer = 1 To 0 Step -1
                For Each s In Enumerable.Range(0, 10)
                    For Each b In Enumerable.Range(0, 5)
                        For Each x In Enumerable.Range(0, 3)
                            If tables(m)(s, b, x) = c Then mode = m : si = s : bo = b : ex = x
                        Next
                    Next
                Next
            Next
            Do While Field(f, "mode") <> mode
                Press(f, Keys.Divide)
            Loop
            Press(f, RowKeys(si))
            For i As Integer = 1 To bo
                Press(f, RowKeys(si))
            Next
            For i As Integer = 1 To ex
                Press(f, Keys.Add)
            Next
            Press(f, Keys.Right)
        Next
    End Sub

    ''' <summary>Lets the form's timers tick for the given time.</summary>
    Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Sub GameOver(ByVal f As Form1)
        GetType(Form1).GetMethod("GameOver", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
    End Sub

    Function Field(ByVal f As Form1, ByVal name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Sub SetField(ByVal f As Form1, ByVal name As String, ByVal value As Object)
        GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, value)
    End Sub

    Function Music(ByVal track As String) As String
        Dim reply As New System.Text.StringBuilder(32)
        mciSendString("status " & track & " mode", reply, 32, 0)
        Return reply.ToString()
    End Function
End Module

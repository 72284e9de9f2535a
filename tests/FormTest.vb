<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in a new empty folder, made the current one, with the two tray icons that the
''' program loads from there. The forms are driven as a user would: fill boxes, tick boxes, click
''' buttons and menu items, and the timers' Tick events are raised.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "icm-test-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly OldFolder As String = Environment.CurrentDirectory

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        For Each name In {"Icon.ico", "Icon2.ico"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name))
        Next
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>Shows a new main window, which runs Main_Load as at the program's start.</summary>
    Protected Function StartMain() As Main
        Dim form As New Main
        form.Show()
        Return form
    End Function

    ''' <summary>Raises the timer's Tick; returns the texts of the message boxes that it showed.</summary>
    Protected Shared Function Tick(timer As Timer) As List(Of String)
        Return Answering(Sub() GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, {EventArgs.Empty}))
    End Function

    Protected Shared Function Colour(icon As Icon) As Color
        Return icon.ToBitmap().GetPixel(16, 16)
    End Function

    ''' <summary>
    ''' Runs action while a timer watches for windows that it opens. A message box is closed, after
    ''' whileShown, and its text returned; any other window is handed to answer, or closed when
    ''' there is none, once no message box stands before it. Both go through BeginInvoke, so that a
    ''' window opened by an answer is seen too.
    ''' </summary>
    Protected Shared Function Answering(action As Action, Optional answer As Action(Of Form) = Nothing, Optional whileShown As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim text = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick,
                Sub()
                    Dim windows = Application.OpenForms.Cast(Of Form)().ToList()
                    Dim boxes = windows.Where(Function(window) text.DeclaringType.IsInstanceOfType(window)).ToList()
                    For Each window In If(boxes.Any(), boxes, windows).Except(seen).ToList()
                        seen.Add(window)
                        If boxes.Any() Then
                            messages.Add(CStr(text.GetValue(window)))
                            If whileShown IsNot Nothing Then whileShown()
                            window.BeginInvoke(New Action(AddressOf window.Close))
                        Else
                            window.BeginInvoke(New Action(Sub() If answer Is Nothing Then window.Close() Else answer(window)))
                        End If
                    Next
                End Sub
            watch.Start()
            action()
        End Using
        Return messages
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
        Environment.CurrentDirectory = OldFolder
        Directory.Delete(Folder, True)
    End Sub
End Class

Imports System.Reflection

''' <summary>Reaches Form1 behind the licence check and answers the message boxes it opens.</summary>
Module Ui

    ''' <summary>The messages that Form1's Load showed, and whether it asked the application to exit.</summary>
    Public StartMessages As List(Of String)
    Public ExitAsked As Boolean
    ''' <summary>While set, the exit asked for is held.</summary>
    Public HoldExit As Boolean = True

    ''' <summary>
    ''' Shows a new Form1 as the program does; the exit that the refused licence check asks for is
    ''' held, so Load runs to its end.
    ''' </summary>
    Function ShowMain(Optional main As iXDim.Form1 = Nothing) As iXDim.Form1
        If main Is Nothing Then main = New iXDim.Form1
        ExitAsked = False
        AddHandler main.FormClosing, Sub(sender, e)
                                         If e.CloseReason = CloseReason.ApplicationExitCall Then
                                             ExitAsked = True
                                             e.Cancel = HoldExit
                                         End If
                                     End Sub
        StartMessages = Boxes(AddressOf main.Show)
        Return main
    End Function

    ''' <summary>
    ''' Runs the action; each message box it opens is read and answered with the button named.
    ''' </summary>
    Function Boxes(action As Action, Optional answer As String = "OK") As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                                       If answered.Add(box) Then
                                           seen.Add(CStr(Field(box, "msgbox_text")))
                                           CType(Field(box, "buttons"), Button()).First(Function(b) b IsNot Nothing AndAlso b.Text = answer).PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Sets options on the window as a user does: checks the first ones, unchecks the others.</summary>
    Sub Choose(checked As Object(), Optional unchecked As Object() = Nothing)
        For Each box In checked
            box.Checked = True
        Next
        For Each box In If(unchecked, {})
            box.Checked = False
        Next
    End Sub

    ''' <summary>Lets the window manager answer: pumps events until the condition holds, 5 s at most.</summary>
    Function Settled(condition As Func(Of Boolean)) As Boolean
        Dim watch = Stopwatch.StartNew()
        Do Until condition() Or watch.ElapsedMilliseconds > 5000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    Private Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

End Module

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives VMail's windows as a user would: shows them, clicks, and reads message boxes.</summary>
Public Module Ui

    Function Shown() As VMail.VMail
        Dim form As New VMail.VMail
        form.Show()
        ' Pumps messages for 0.2 s so the newly shown window handles queued work before a test
        ' touches it.
        Pump(0.2)
        Return form
    End Function

    Sub Pump(seconds As Double)
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            ' Sleeping 10 ms between DoEvents calls keeps events flowing without a busy spin.
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks the button, closes the message box it opens and returns its text (Nothing if none).</summary>
    Function Click(button As Button) As String
        Dim text As String = Nothing
        ' A Windows Forms timer ticks on the UI thread inside the message box's modal loop, which
        ' lets it close the box while PerformClick is still blocked.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If form.GetType().Name = "MessageBoxForm" Then
                                           ' The box's text is read from its non-public
                                           ' msgbox_text field through reflection.
                                           text = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form)
                                           form.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        button.PerformClick()
        ' Pumping 0.3 s more after the click returns still catches a box that opens late.
        Pump(0.3)
        timer.Dispose()
        Return text
    End Function

    Function OpenSettings() As VMail.Settings
        ' SingleOrDefault gives Nothing when no Settings window is open and throws if more than
        ' one is.
        Return Application.OpenForms.OfType(Of VMail.Settings)().SingleOrDefault()
    End Function

End Module

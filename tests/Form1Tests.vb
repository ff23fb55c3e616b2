''' <summary>
''' Drives Form1 through its controls and checks what reaches the instrument, what the form logs and
''' what it saves. Each test shows a new form that reads the shared default settings, so values one
''' test stores are seen by the next. Click gathers console writes from visa32, Debug.Print output
''' and message-box titles into one string.
''' </summary>
Public Class Form1Tests

    Private ReadOnly settings As Global.HpPsSet.My.MySettings = Global.HpPsSet.My.MySettings.Default

    ' Clicks the button on a shown form and returns what the stand-in printed, what Debug.Print
    ' wrote and, as [title], each message box shown (and closed), in the order they came.
    Private Shared Function Click(form As Form1, button As Button) As String
        Dim output As New IO.StringWriter()
        Dim listener As New TextWriterTraceListener(output)
        Dim consoleOut = Console.Out
        Dim dialogs As New Timer With {.Interval = 50}
        AddHandler dialogs.Tick, Sub()
                                     ' Message boxes run a modal loop inside PerformClick, so this
                                     ' timer still ticks on the UI thread; closing each modal form
                                     ' lets the click return and records its title where it came.
                                     For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                         listener.WriteLine("[" & dialog.Text & "]")
                                         dialog.Close()
                                     Next
                                 End Sub
        ' viPrintf writes to Console.Out and the listener writes to the same StringWriter, so both
        ' kinds of output interleave in call order.
        Console.SetOut(output)
        Trace.Listeners.Add(listener)
        dialogs.Start()
        Try
            button.PerformClick()
        Finally
            ' Undone in Finally so a failing click leaves no redirected console or extra listener
            ' behind for later tests.
            dialogs.Dispose()
            Trace.Listeners.Remove(listener)
            Console.SetOut(consoleOut)
        End Try
        listener.Flush()
        ' Line endings are normalised so expectations can use vbLf alone.
        Return output.ToString().Replace(vbCrLf, vbLf)
    End Function

    Private Shared Function ShownForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Open()
        settings.setVoltagee = 12.5D
        settings.setCurrent = 1.2D
        settings.visaAddressString = "GPIB0::7::INSTR"
        Using form = ShownForm()
            Assert.Equal(12.5D, form.NudVolt.Value)
            Assert.Equal(1.2D, form.NudCurrent.Value)
            Assert.Equal("GPIB0::7::INSTR", form.TbVisaAddress.Text)
        End Using

        ' 60 is outside what the form accepts, and the test expects every control, not only the
        ' voltage, to fall back to its default.
        settings.setVoltagee = 60D
        Using form = ShownForm()
            Assert.Equal(48D, form.NudVolt.Value)
            Assert.Equal(12D, form.NudCurrent.Value)
            Assert.Equal("GPIB0::5::INSTR", form.TbVisaAddress.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetSendsVoltageThenCurrent()
        Using form = ShownForm()
            form.NudVolt.Value = 12.5D
            form.NudCurrent.Value = 1.2D
            form.TbVisaAddress.Text = "GPIB0::5::INSTR"
            Assert.Equal("GPIB0::5::INSTR <- VSET 12.5V" & vbLf & "OK" & vbLf &
                         "GPIB0::5::INSTR <- ISET 1.2A" & vbLf & "OK" & vbLf, Click(form, form.BtnSet))

            form.TbVisaAddress.Text = ""
            ' With an empty address both commands fail, each logging NG and showing a box titled
            ' NG: once for voltage, once for current.
            Assert.Equal("NG" & vbLf & "[NG]" & vbLf & "NG" & vbLf & "[NG]" & vbLf, Click(form, form.BtnSet))
        End Using
    End Sub

    <Fact>
    Public Sub OffSendsZeroVoltageThenCurrent()
        Using form = ShownForm()
            form.TbVisaAddress.Text = "GPIB0::5::INSTR"
            Assert.Equal("GPIB0::5::INSTR <- VSET 0V" & vbLf & "OK" & vbLf &
                         "GPIB0::5::INSTR <- ISET 0A" & vbLf & "OK" & vbLf, Click(form, form.BtnOff))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingStoresTheValues()
        ' No Using here, because Close must run the form's closing path that writes the three
        ' values back to the shared settings.
        Dim form = ShownForm()
        form.NudVolt.Value = 30.5D
        form.NudCurrent.Value = 2.5D
        form.TbVisaAddress.Text = "GPIB0::9::INSTR"
        form.Close()
        Assert.Equal(30.5D, settings.setVoltagee)
        Assert.Equal(2.5D, settings.setCurrent)
        Assert.Equal("GPIB0::9::INSTR", settings.visaAddressString)
    End Sub

End Class

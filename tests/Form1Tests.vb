Imports Xunit

' Run under stubs/board, which answers as the board on /dev/ttyACM0 and not on /dev/ttyACM1.
Public Class Form1Tests
    Const BoardPort As String = "/dev/ttyACM0"
    Const SilentPort As String = "/dev/ttyACM1"

    ''' <summary>
    ''' Controls.Find with True also searches nested containers, and the first match is taken, so a
    ''' name that matches no control throws instead of returning Nothing.
    ''' </summary>
    Private Shared Function Find(form As Form1, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Every test reads the form's reply from the ComPortDisp text after the click has run.
    ''' </summary>
    Private Shared Function Click(form As Form1, name As String) As String
        CType(Find(form, name), Button).PerformClick()
        Return Find(form, "ComPortDisp").Text
    End Function

    ''' <summary>
    ''' Show runs first so the form's Load handling has finished before the port name is typed into
    ''' the box.
    ''' </summary>
    Private Shared Function ShownForm(port As String) As Form1
        Dim form As New Form1()
        form.Show()
        Find(form, "ComPortBox").Text = port
        Return form
    End Function

    <Fact>
    Public Sub ListsThePortNamesOnLoadAndAgainAfterSearch()
        Dim form = ShownForm("")
        Try
            Dim box = CType(Find(form, "ComPortBox"), ComboBox)
            Dim names = IO.Ports.SerialPort.GetPortNames()
            ' The combo box must hold exactly the names the system reports, in the same order.
            Assert.Equal(names, box.Items.Cast(Of String)())
            Assert.Contains(BoardPort, names)
            Assert.False(Find(form, "Button_Cancel").Enabled)
            Click(form, "Button_Search")
            Assert.Equal(names, box.Items.Cast(Of String)())
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectThenCancelOpensAndClosesThePort()
        Dim form = ShownForm(BoardPort)
        Try
            ' The text after "connected" is checked for each state, and the buttons must switch so
            ' that only Cancel is usable while the port is open.
            Assert.Equal(BoardPort & " connected.", Click(form, "Button_Connect"))
            Assert.False(Find(form, "Button_Search").Enabled)
            Assert.False(Find(form, "Button_Connect").Enabled)
            Assert.True(Find(form, "Button_Cancel").Enabled)
            Assert.Equal(BoardPort & " disconnected.", Click(form, "Button_Cancel"))
            Assert.True(Find(form, "Button_Search").Enabled)
            Assert.True(Find(form, "Button_Connect").Enabled)
            Assert.False(Find(form, "Button_Cancel").Enabled)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FunctionButtonsChooseTheirWaveform()
        Dim form = ShownForm(BoardPort)
        Try
            For Each wave In {"Square", "Saw", "Triangle", "Sine"}
                ' Each reply must begin with the waveform name followed by a space.
                Assert.StartsWith(wave & " ", Click(form, wave))
            Next
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FrequencyButtonsStepTheFrequency()
        Dim form = ShownForm(BoardPort)
        Try
            ' The frequency is the second space-separated word of the reply, so for "Sine 400" it
            ' is 400, and Raise is then expected to give 500.
            Dim frequency = Function(reply As String) CInt(reply.Split(" "c)(1))
            Dim before = frequency(Click(form, "Sine"))
            Dim after = frequency(Click(form, "Raise"))
            Assert.Equal(before + 100, after)
            before = after : after = frequency(Click(form, "Doub"))
            Assert.Equal(before * 2, after)
            before = after : after = frequency(Click(form, "Lower"))
            Assert.Equal(before - 100, after)
            before = after : after = frequency(Click(form, "Half"))
            ' Halving uses integer division, so 401 becomes 200.
            Assert.Equal(before \ 2, after)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AFailedOpenOrAMissingReplyShowsOneErrorAndClaimsNoConnection()
        Dim form = ShownForm("")
        Dim boxes = 0
        ' MsgBox waits for a person: this timer closes each box it opens.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                ' Any open form other than the test form counts as a box. ToList copies the list
                ' first, so closing a box does not change the collection while it is being
                ' enumerated.
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                    boxes += 1
                    box.Close()
                Next
            End Sub
        closer.Start()
        Try
            ' The port name is empty, so the open must fail.
            Assert.DoesNotContain("connected", Click(form, "Button_Connect"))
            Assert.Equal(1, boxes)
            Click(form, "Sine")
            Assert.Equal(2, boxes)
            ' With no reply the read must give up: a click that waits for ever stops the run here.
            Using watchdog As New Threading.Timer(Sub(state) Environment.FailFast("Sine waits for ever"), Nothing, 10000, -1)
                Find(form, "ComPortBox").Text = SilentPort
                Click(form, "Sine")
            End Using
            Assert.Equal(3, boxes)
        Finally
            ' The closer timer is stopped before the form closes so it cannot tick after the test
            ' ends.
            closer.Stop()
            form.Close()
        End Try
    End Sub
End Class

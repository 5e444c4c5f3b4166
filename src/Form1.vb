' A form for choosing a serial port and sending one-character commands to it from buttons, showing
' the device's one-line reply. Every command handler follows the same path: OpenPort opens the
' shared ComPort with fixed settings if it is closed, the handler writes its character, and
' Disp_reply reads one newline-terminated line into ComPortDisp. Because OpenPort opens the port
' on demand, a command button works without pressing Connect, as long as the combo box names a
' valid port. Failures in opening, writing or reading are caught in each handler and shown in a
' message box.
Imports System.Text

Public Class Form1
    Dim WithEvents ComPort As New IO.Ports.SerialPort
    Dim transmitt As Integer
    ''' <summary>
    ''' Holds the characters of the last reply. OpenPort appends them to the port name in
    ''' ComPortDisp, and before any reply arrives it still has its initial 33 elements.
    ''' </summary>
    Dim rx(32) As Char

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iCount As Integer
        ' Fills the port list once at load. Cancel starts disabled because no port is open yet.
        For iCount = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ComPortBox.Items.Add(My.Computer.Ports.SerialPortNames(iCount))
        Next
        Button_Cancel.Enabled = False
    End Sub

    Private Sub Button_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Connect.Click
        Button_Search.Enabled = False
        Button_Connect.Enabled = False
        Button_Cancel.Enabled = True
        ' OpenPort applies PortName and the other settings only while the port is closed. Closing
        ' first makes a newly chosen port in the combo box take effect.
        If ComPort.IsOpen = True Then ComPort.Close()
        Try
            OpenPort()
            ComPortDisp.Text = ComPortBox.Text & " connected."
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        Button_Search.Enabled = True
        Try
            ComPort.Close()
            ' PortName keeps its value after Close, so the message names the port that was just
            ' closed.
            ComPortDisp.Text = ComPort.PortName & " disconnected."
            Button_Connect.Enabled = True
            Button_Cancel.Enabled = False
            transmitt = 0
        Catch ex As Exception
            MsgBox("Try again")
        End Try
    End Sub

    Private Sub Button_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Search.Click
        ' Clearing first keeps repeated searches from adding the same names twice.
        ComPortBox.Items.Clear()
        Dim iCount As Integer
        For iCount = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ComPortBox.Items.Add(My.Computer.Ports.SerialPortNames(iCount))
        Next
        Button_Cancel.Enabled = False
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Any exception is swallowed so that closing the form is never blocked by the port.
            ComPort.Close()
            transmitt = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Sine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sine.Click
        Try
            OpenPort()
            ' Only this handler drops unsent output before writing. The other handlers write
            ' straight after OpenPort.
            ComPort.DiscardOutBuffer()
            ComPort.Write("i")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Square_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Square.Click
        Try
            OpenPort()
            ' Each command is a single character. Disp_reply then blocks the UI thread until a
            ' reply line arrives or ReadTimeout expires.
            ComPort.Write("s")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Saw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saw.Click
        Try
            OpenPort()
            ComPort.Write("a")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Triangle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Triangle.Click
        Try
            OpenPort()
            ComPort.Write("t")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Raise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Raise.Click
        Try
            OpenPort()
            ComPort.Write("=")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Lower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lower.Click
        Try
            OpenPort()
            ComPort.Write("-")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Doub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doub.Click
        Try
            OpenPort()
            ComPort.Write("u")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub

    Private Sub Half_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Half.Click
        Try
            OpenPort()
            ComPort.Write("d")
            Disp_reply()
            transmitt = 1
        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
        End Try
    End Sub


    Private Sub Disp_reply()
        ' ReadLine waits for a newline for up to ReadTimeout, then throws to the caller's Catch.
        rx = ComPort.ReadLine
        ' The display is cleared and rebuilt from the reply's characters, replacing the text that
        ' OpenPort just wrote.
        ComPortDisp.Text = ""
        For Each chars As Char In rx
            ComPortDisp.Text = ComPortDisp.Text & chars
        Next
        ' Discarding leftover input after the line keeps stale bytes from being read as the next
        ' command's reply.
        ComPort.DiscardInBuffer()
    End Sub


    Sub OpenPort()
        ' When the port is already open, the settings block is skipped. Changing the combo box has
        ' no effect until Connect or Cancel closes the port.
        If ComPort.IsOpen = False Then
            With ComPort
                .PortName = ComPortBox.Text
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .BaudRate = 9600
                .StopBits = IO.Ports.StopBits.One
                .WriteTimeout = 1000
                ' Both timeouts are 1000 ms, so a silent device makes Disp_reply throw after about
                ' one second.
                .ReadTimeout = 1000
                .Handshake = IO.Ports.Handshake.None
                .Encoding = System.Text.Encoding.Default
                .DtrEnable = True
                .RtsEnable = False
            End With
            ComPort.Open()
        End If
        ' This text is shown only briefly, because each command handler calls Disp_reply right
        ' afterwards and overwrites it.
        ComPortDisp.Text = ComPortBox.Text & New String(rx)
        transmitt = 1
    End Sub

End Class

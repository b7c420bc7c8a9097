''' <summary>
''' Tests drive Form1 through its named controls under xUnit. Click opens a form, optionally selects
''' the second line, presses a button and returns the text of the single new .txt file that appears
''' in the folder named by DISPLAY_RECEIVED. Each expected job is a series of lines, each a font
''' name followed by text.
''' </summary>
Public Class Form1Tests
    ''' <summary>Shows a new Form1, picks the second line if asked, clicks the button, and returns
    ''' the one job that the display stand-in received for it.</summary>
    Private Function Click(buttonName As String, Optional line2 As Boolean = False) As String
        Dim received = Environment.GetEnvironmentVariable("DISPLAY_RECEIVED")
        ' Files already present are snapshotted so that only this click's job is compared.
        Dim before = Directory.GetFiles(received, "*.txt")
        Using form As New Program01.Form1()
            form.Show()
            If line2 Then CType(form.Controls("optLine2"), RadioButton).Checked = True
            CType(form.Controls(buttonName), Button).PerformClick()
        End Using
        ' Polls up to 100 times at 100 ms, about ten seconds, for a new file.
        For i = 1 To 100
            If Directory.GetFiles(received, "*.txt").Length > before.Length Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' A second job, had the click printed twice, would land within this wait.
        Threading.Thread.Sleep(1000)
        ' Single throws when no new file or more than one appeared, failing the test.
        Return File.ReadAllText(Directory.GetFiles(received, "*.txt").Except(before).Single())
    End Function

    <Fact>
    Public Sub StartOpensForm1AndStaysUp()
        ' Under mono, a program still running after 5 seconds makes WaitForExit return false; it
        ' is then killed.
        Using program = Diagnostics.Process.Start("mono", """" & GetType(Program01.Form1).Assembly.Location & """")
            Assert.False(program.WaitForExit(5000))
            program.Kill()
        End Using
        Using form As New Program01.Form1()
            Assert.Equal("Step1 英数字の表示", form.Text)
            ' Captions are matched in the order of the control names.
            Assert.Equal({"クリア", "位置指定", "点滅文字", "終了", "DM-D 1st Line", "DM-D 2nd Line"},
                         {"cmdClear", "cmdPosition", "cmdBlink", "cmdClose", "optLine1", "optLine2"}.Select(Function(name) form.Controls(name).Text))
            Assert.True(CType(form.Controls("optLine1"), RadioButton).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ClearSendsClearThenBlinkReset()
        Assert.Equal("page" & vbLf & "DejaVuSansMono a" & vbLf & "DejaVuSansMono d" & vbLf, Click("cmdClear"))
    End Sub

    <Fact>
    Public Sub PositionSendsGreetingInTheFirstLinesFont()
        Assert.Equal("page" & vbLf & "DejaVuSansMono a" & vbLf & "DejaVuSans Hello APD!" & vbLf, Click("cmdPosition"))
    End Sub

    <Fact>
    Public Sub PositionOnTheSecondLineUsesItsFont()
        ' Checking optLine2 changes the greeting's font from DejaVuSans to DejaVuSerif.
        Assert.Equal("page" & vbLf & "DejaVuSansMono a" & vbLf & "DejaVuSerif Hello APD!" & vbLf, Click("cmdPosition", True))
    End Sub

    <Fact>
    Public Sub BlinkSendsClearBlinkThenGreeting()
        Assert.Equal("page" & vbLf & "DejaVuSansMono a" & vbLf & "DejaVuSansMono e" & vbLf & "DejaVuSans Hello APD!" & vbLf, Click("cmdBlink"))
    End Sub

    <Fact>
    Public Sub CloseClosesForm1()
        ' No Using block, because the click itself must dispose the form.
        Dim form As New Program01.Form1()
        form.Show()
        CType(form.Controls("cmdClose"), Button).PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class

' Each job of Form1, clicked on the form as the program shows it, against libTRIXI.so and the
' stand-in IPS server that stubs/run provides.
Public Class Form1Tests

    Private Shared Function Shown() As Form1
        ' Each test gets a form that is already shown, so its controls exist and clicks reach
        ' their handlers as they would in the running program.
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    Private Shared Sub Click(form As Form1, button As String)
        ' The control is looked up by name and cast, so a renamed or non-button control makes this
        ' throw instead of clicking nothing.
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    ' Clicks the button and returns the text of the message box that the click opens, closing it.
    Private Shared Function MessageOf(form As Form1, button As String) As String
        Dim text As String = Nothing
        ' The message box is modal, so PerformClick does not return until it closes; this Windows
        ' Forms timer ticks every 50 ms inside the box's message loop and closes it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    ' Only an open form with a private instance field named msgbox_text counts as
                    ' the message box; if none appears, text stays Nothing.
                    Dim field = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    If field IsNot Nothing Then
                        text = field.GetValue(box)
                        box.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Try
            Click(form, button)
        Finally
            ' Disposing stops the timer, so it cannot close a box that a later click opens.
            timer.Dispose()
        End Try
        Return text
    End Function

    Private Shared Function Connected(form As Form1, ip As String) As String
        form.Controls("TextBox1").Text = ip
        Return MessageOf(form, "Button1")
    End Function

    <Fact>
    Sub StartOpensForm1AsMainForm()
        ' MyApplication is not public, so it is created and driven through reflection.
        Dim app = Activator.CreateInstance(GetType(Form1).Assembly.GetType("WindowsApplication1.My.MyApplication"))
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Assert.IsType(Of Form1)(app.GetType().GetProperty("MainForm", flags).GetValue(app))
    End Sub

    <Fact>
    Sub ConnectTellsWhetherTheServerAnswers()
        Using form = Shown()
            Assert.Equal("Connected", Connected(form, "127.0.0.1"))
            Assert.Equal("Connection failed", Connected(form, "127.0.0.2"))
        End Using
    End Sub

    <Fact>
    Sub ReadShowsWhatWriteStoredUnderEachId()
        Using form = Shown()
            Connected(form, "127.0.0.1")
            ' Two ids are written before any read, so each read must return the text stored under
            ' its own id.
            For Each pair In {({"12345", "VB.Net Test"}), ({"7", "second"})}
                form.Controls("TextBox2").Text = pair(0)
                form.Controls("TextBox3").Text = pair(1)
                Click(form, "Button2")
            Next
            ' TextBox3 is cleared so a passing read cannot simply echo the text left in the box.
            form.Controls("TextBox3").Text = ""
            form.Controls("TextBox2").Text = "12345"
            Assert.Equal("VB.Net Test", MessageOf(form, "Button3"))
            form.Controls("TextBox2").Text = "7"
            Assert.Equal("second", MessageOf(form, "Button3"))
        End Using
    End Sub

    <Fact>
    Sub OnlineShowsOfflineUntilConnected()
        Using form = Shown()
            ' This address fails to connect, as the test above expects, so the label must stay
            ' Offline.
            Connected(form, "127.0.0.2")
            Click(form, "Button4")
            Assert.Equal("Offline", form.Controls("Label4").Text)
            Connected(form, "127.0.0.1")
            Click(form, "Button4")
            Assert.Equal("Online", form.Controls("Label4").Text)
        End Using
    End Sub

    <Fact>
    Sub EmptyIdIsReportedOnWriteAndRead()
        Using form = Shown()
            ' No connection is made first, so the empty id is reported without any server.
            form.Controls("TextBox2").Text = ""
            Assert.Equal("Invalid variable ID", MessageOf(form, "Button2"))
            Assert.Equal("Invalid variable ID", MessageOf(form, "Button3"))
        End Using
    End Sub

End Class

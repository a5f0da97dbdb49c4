'WinForms under Mono must not run tests in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests

    'Shows the form and pumps its messages until the window manager has activated it.
    Private Shared Function ShowActivated() As Form1
        Dim f As New Form1
        f.Show()
        ' Waits at most ten seconds, so the form is returned even if it never became active and
        ' the test fails on its assertions instead of hanging.
        Dim until As Date = Now.AddSeconds(10)
        Do
            Application.DoEvents()
        Loop Until Form.ActiveForm Is f OrElse Now > until
        ' One more pass lets messages queued during activation be handled before the caller reads
        ' the controls.
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Decode(ByVal f As Form1, ByVal sURL As String)
        ' The controls are looked up by name, so they must be direct children of the form.
        f.Controls("TextBox1").Text = sURL
        DirectCast(f.Controls("btn_Decode"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub MainOpensTheWindow()
        Dim sTitle As String = Nothing
        ' Main blocks in its message loop, so this Idle handler closes the first open form and
        ' records its title to let Main return.
        Dim closer As EventHandler = Sub()
                                         If Application.OpenForms.Count > 0 Then
                                             sTitle = Application.OpenForms(0).Text
                                             Application.OpenForms(0).Close()
                                         End If
                                     End Sub
        AddHandler Application.Idle, closer
        Try
            Form1.Main()
        Finally
            ' Removing the handler keeps it from closing the forms of later tests.
            RemoveHandler Application.Idle, closer
        End Try
        Assert.Equal("Encoded Links Decoder. Works with hyperlinks in Hotmail messages", sTitle)
    End Sub

    <Fact>
    Public Sub ActivationPastesTheClipboardOrThePlaceholder()
        Clipboard.SetText("a%20b")
        Using f As Form1 = ShowActivated()
            Assert.Equal("a%20b", f.Controls("TextBox1").Text)
        End Using
        ' With an empty clipboard the test expects the placeholder text instead.
        Clipboard.Clear()
        Using f As Form1 = ShowActivated()
            Assert.Equal("Please paste the URL to decode here", f.Controls("TextBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DecodesANormalURL()
        Using f As Form1 = ShowActivated()
            ' Both %20 and + are expected to decode to a space, and %3A and %2F to ":" and "/".
            Decode(f, "http%3A%2F%2Fexample.com%2Fa%20b%3Fq%3D1+2")
            Assert.Equal("http://example.com/a b?q=1 2", f.Controls("TextBox2").Text)
            Assert.Equal("This is a Normal URL", f.Controls("lblDisplay").Text)
            Assert.Equal("http://example.com/a b?q=1 2", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub DecodesOnlyTheTargetOfAHotmailLink()
        Using f As Form1 = ShowActivated()
            ' Only the value of hm___action is expected back, with lowercase escapes decoded and
            ' %C3%A9 read as UTF-8 for é.
            Decode(f, "http://by13fd.bay13.hotmail.msn.com/cgi-bin/linkrd?_lang=EN&lah=ab&lat=12" &
                      "&hm___action=http%3a%2f%2fwww%2eexample%2ecom%2fcaf%C3%A9%3fq%3da+b")
            Assert.Equal("http://www.example.com/café?q=a b", f.Controls("TextBox2").Text)
            Assert.Equal("This is a Hotmail URL", f.Controls("lblDisplay").Text)
            Assert.Equal("http://www.example.com/café?q=a b", Clipboard.GetText())
        End Using
    End Sub

End Class
